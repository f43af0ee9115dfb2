' Builds the clickable shortcut strip for the current user and opens screens as tabs inside the
' main ribbon form. refreshShortcutList turns each of the user's shortcut rows into a label in
' FlowLayoutPanel1. Clicking a label runs clickShortcut, which either selects the screen's
' existing tab or creates the form by reflection, hosts it in a new xtcMain page and runs its
' start routine. checkfordesktop copies the user's stored show-shortcuts setting into
' bShowShortcuts, and the hide/show handlers write that setting and then call checkfordesktop. The
' navigation handlers use a Boolean flag per screen, so a repeat click selects the screen's tab by
' caption instead of building another.
Imports System.Data.OleDb
Imports ADODB
Imports DevExpress
Imports System.Math
Imports DevExpress.XtraEditors

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Shortcuts"

    'Shortcuts
    Public Sub refreshShortcutList()
        ' Rebuilds the panel from scratch, so calling it again replaces the labels instead of
        ' adding to them. Labels are added in the query's order, by iOrder and then SYSSHORTCUTS.
        ' Visibility is taken from bShowShortcuts at the end, so a caller must set that flag
        ' first, as checkfordesktop does.
        Dim b As String = ""
        Dim dr As ADODB.Recordset
        Dim miMenuItem As DevExpress.XtraEditors.LabelControl
        'Get shortcuts from DB
        dr = New ADODB.Recordset
        ' ISNULL makes a missing colour come back as 0, which the loop maps to black.
        b = "SELECT SCNAME , SCICON, FORMID, SYSSHORTCUTS, FORMNAME, ISNULL(iCOL,0) AS COL, iOrder "
        b = b + "   FROM s3SHORTCUTS"
        b = b + "    WHERE USERID =" & UserId.ToString & " order by iorder,sysshortcuts"
        ' A keyset cursor gives a real RecordCount (a forward-only ADO cursor reports -1), and the
        ' check further down depends on that count.
        dr.Open(b, myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            Dim da As New System.Data.OleDb.OleDbDataAdapter(b, myOleConnection)
            Dim dtActive_Shortcuts As New DataTable("Active Shortcuts")
            da.Fill(dtActive_Shortcuts)
            'loop through and create menu items
            Do While FlowLayoutPanel1.Controls.Count > 0
                FlowLayoutPanel1.Controls(0).Dispose()
            Loop
            FlowLayoutPanel1.Controls.Clear()
            ' One bold font instance is shared by every label built in this pass.
            Dim f As New Font("Tahoma", 8, FontStyle.Bold)
            If dr.RecordCount > 0 Then
                dr.MoveFirst()
                Do While Not dr.EOF

                    miMenuItem = New DevExpress.XtraEditors.LabelControl
                    With miMenuItem
                        .MinimumSize = New System.Drawing.Size(60, 70)
                    End With
                    miMenuItem.Text = dr("SCNAME").Value
                    ' A COL of 0 means no custom colour. Any other value is read as a packed ARGB
                    ' integer; for example, -65536 gives opaque red.
                    If dr("COL").Value = 0 Then
                        miMenuItem.ForeColor = Color.Black
                    Else
                        miMenuItem.ForeColor = Color.FromArgb(CInt(dr("COL").Value))
                    End If
                    ' Height follows caption length: 10 characters gives 25 pixels. The 70-pixel
                    ' MinimumSize wins for any name shorter than 28 characters, since 28 × 2.5 =
                    ' 70.
                    miMenuItem.Height = Len(miMenuItem.Text) * 2.5
                    miMenuItem.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
                    miMenuItem.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
                    miMenuItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    ' SCICON is used both as TabIndex and as the image index below. It must be a
                    ' valid index in ImageCollection. Otherwise the lookup throws, no further
                    ' labels are built, and only the Finally block runs.
                    miMenuItem.TabIndex = dr("SCICON").Value

                    miMenuItem.Font = f
                    miMenuItem.Appearance.ImageList = Me.ImageCollection
                    miMenuItem.Appearance.Image = ImageCollection.Images.Item(dr("SCICON").Value)
                    miMenuItem.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.TopCenter
                    miMenuItem.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
                    ' Tag carries the form class name and AccessibleDescription carries FORMID.
                    ' clickShortcut reads both back: the Tag to find or create the form, and
                    ' FORMID as the tab caption.
                    miMenuItem.Tag = dr("FORMNAME").Value
                    miMenuItem.Cursor = Cursors.Hand
                    miMenuItem.AccessibleDescription = dr("FORMID").Value
                    ' The old labels were disposed above, so handlers are never attached twice to
                    ' a label that stays on screen.
                    AddHandler miMenuItem.Click, AddressOf Me.clickShortcut
                    AddHandler miMenuItem.MouseHover, AddressOf Me.LabelShortCut_MouseHover
                    AddHandler miMenuItem.MouseLeave, AddressOf Me.LabelShortCut_MouseLeave
                    FlowLayoutPanel1.Controls.Add(miMenuItem)
                    dr.MoveNext()
                Loop
            End If
        Finally
            ' Closes the recordset even when building a label throws.
            dr.Close()
        End Try
        FlowLayoutPanel1.Visible = bShowShortcuts
    End Sub

    ''' <summary>
    ''' Picks a semi-transparent backdrop that contrasts with the text. Brightness above 0.5 (white
    ''' is 1.0) gets a black overlay at alpha 100, and darker text gets a white one. sender is
    ''' Object, so these members resolve late-bound, and any failure is swallowed.
    ''' </summary>
    Private Sub LabelShortCut_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If sender.ForeColor.GetBrightness > 0.5 Then
                sender.Appearance.BackColor = Color.FromArgb(100, Color.Black)
            Else
                sender.Appearance.BackColor = Color.FromArgb(100, Color.White)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resetting to transparent limits the highlight to the time the pointer is over the label.
    ''' </summary>
    Private Sub LabelShortCut_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.Appearance.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Two keys are used. The Tag's form name decides whether the form is open and which class to
    ''' create. The trimmed FORMID text becomes the tab caption and is matched against nav bar link
    ''' captions.
    ''' </summary>
    Private Sub clickShortcut(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim NBGn As String
        Dim NBIn As String
        Dim NBItem_Form_Name As String
        Dim myItemName As String = CType(sender, DevExpress.XtraEditors.LabelControl).Text

        NBItem_Form_Name = CType(sender, DevExpress.XtraEditors.LabelControl).Tag.ToString
        NBIn = CType(sender, DevExpress.XtraEditors.LabelControl).AccessibleDescription.ToString
        NBGn = NBIn
        'SEE IF THE FORM IS ALREADY OPEN 
        Dim ScreenName As String = NBIn.TrimEnd(" ")
        NBIn = ScreenName
        Dim i As Integer
        Dim f As frmBellerophon = Me
        Dim Open_Form_Count As Integer
        ' Every open form is checked. A match selects the tab captioned with the FORMID text,
        ' which is the caption given to tabs this method creates.
        Open_Form_Count = Application.OpenForms.Count - 1
        Dim FormisOpen As Boolean = False
        ' The form is counted as open when any open form has the Name stored in the tile's Tag,
        ' with or without the "frm" prefix.
        For i = 0 To Open_Form_Count
            If Application.OpenForms.Item(i).Name = NBItem_Form_Name OrElse Application.OpenForms.Item(i).Name = "frm" & NBItem_Form_Name Then
                FormisOpen = True
                s3GBCode.SelectNewTabPage(xtcMain, NBIn)
            End If
        Next
        ' For a new screen, the nav bar is scanned for a link captioned with the FORMID text to
        ' borrow its small image index and group caption. With no match, NBSn stays 0 and
        ' "Accessed from Shortcut" is logged as the group. If several links match, the last one
        ' scanned wins.
        If FormisOpen = False Then
            Dim newTP As New DevExpress.XtraTab.XtraTabPage
            Dim NBSn As Short = 0
            Dim NBGn_Text As String = "Accessed from Shortcut"
            Dim myImage As System.Drawing.Image = Nothing
            Dim NBSi As Short = 0
            Try
                Dim myGroup As DevExpress.XtraNavBar.NavBarGroup
                For Each myGroup In nbcMain.Groups
                    Dim myItem As DevExpress.XtraNavBar.NavBarItemLink
                    For Each myItem In myGroup.ItemLinks
                        If myItem.Caption = NBIn Then
                            NBSn = CType(myItem.Item, DevExpress.XtraNavBar.NavBarItem).SmallImageIndex
                            NBGn_Text = CType(myGroup, DevExpress.XtraNavBar.NavBarGroup).Caption
                        End If


                    Next
                Next
                ' The class is looked up by name under Application.ProductName, first exactly as
                ' stored and then with a "frm" prefix. For example, a Tag of "Machines" tries
                ' ProductName.Machines and then ProductName.frmMachines. throwOnError is True and
                ' ignoreCase is True, so case is ignored, and failing both lookups drops into the
                ' outer Catch.
                Dim myForm As Object = Nothing
                Try
                    Dim ClassLib As String = Application.ProductName & "." & NBItem_Form_Name
                    Dim handleType As Object = Type.GetType(ClassLib, True, True)
                    myForm = CType(System.Activator.CreateInstance(handleType), Form)
                Catch ex As Exception
                    Dim ClassLib As String = Application.ProductName & ".frm" & NBItem_Form_Name
                    Dim handleType As Object = Type.GetType(ClassLib, True, True)
                    myForm = CType(System.Activator.CreateInstance(handleType), Form)
                End Try
                ' The label's image is scaled to 16×16 and appended to icMainSmall, and its new
                ' last index becomes the tab's icon. Each opening appends another image. If this
                ' fails, the nav bar's image index is used instead.
                Try
                    myImage = s3GBCode.ScaleImage(sender.appearance.image, 16, 16)
                    Me.icMainSmall.Images.Add(myImage)
                    NBSi = Me.icMainSmall.Images.Count - 1
                Catch ex As Exception
                    NBSi = NBSn
                End Try
                ' myForm is typed Object, so myDad, TopLevel and the start routines bind at run
                ' time. A form without myDad throws into the outer Catch.
                myForm.myDad = f
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                newTP.Controls.Add(myForm)
                newTP.Text = NBIn
                newTP.ImageIndex = NBSi
                Me.xtcMain.TabPages.Add(newTP)
                Me.xtcMain.SelectedTabPage = newTP
                'run formstart if it exists - otherwise run frminit
                ' Only a missing routine moves on to the next; one that throws lands in the outer catch.
                Try
                    ' The routines are tried in this order: FormStart, FormLoad, initpage,
                    ' frminit. If none of them exists, the form stays shown without any start
                    ' routine having run.
                    myForm.FormStart()
                Catch ex As MissingMemberException
                    Try
                        myForm.FormLoad()
                    Catch ex2 As MissingMemberException
                        Try
                            myForm.initpage()
                        Catch ex3 As MissingMemberException
                            Try
                                myForm.frminit()
                            Catch ex4 As MissingMemberException
                            End Try
                        End Try
                    End Try
                End Try
                'WRITE A LOG ENTRY FOR THE SCREEN
                myForm.Tag = s3GBCode.LogUserScreen(f.UserId, NBGn_Text, newTP.Text, f)
            Catch ex As Exception
                ' On any failure the new page is disposed and a generic message is shown; the
                ' exception's details are not displayed.
                newTP.Dispose()
                s3GBCode.cMsgBoxOK("Ok", "There was a problem in opening the screen.", "Information", False, False)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Reads the user's SHOWSHORTCUTS text, with null treated as 'False', and converts it to
    ''' Boolean through the comparison with True. If the user has no row, nothing changes:
    ''' bShowShortcuts and the panel keep their current state. The recordset is closed before
    ''' refreshShortcutList opens its own.
    ''' </summary>
    Public Sub checkfordesktop()

        Dim b As String = ""
        Dim dr As ADODB.Recordset
        'Check to see if a shortcut has already been made
        dr = New ADODB.Recordset
        b = "SELECT ISNULL(SHOWSHORTCUTS,'False') AS SHOWSHORTS FROM S3USERCUSTOM "
        b = b & " WHERE USERID ='" & UserId
        b = b & "'"
        dr.Open(b, myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim bShow As Boolean = False
        Dim bFound As Boolean = dr.RecordCount > 0
        If bFound Then bShow = (dr("SHOWSHORTS").Value = True)
        dr.Close()
        If bFound Then
            If bShow Then
                bShowShortcuts = True
                refreshShortcutList()
            Else
                bShowShortcuts = False
                FlowLayoutPanel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores 'False' and then re-reads the setting through checkfordesktop, so the panel follows
    ''' what is actually stored. An update failure is swallowed. If the user has no S3USERCUSTOM
    ''' row, the UPDATE matches nothing and the panel is left as it was.
    ''' </summary>
    Private Sub HideShortcuts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideShortcuts.Click

        Dim b As String = ""
        Dim comm As System.Data.OleDb.OleDbCommand
        comm = New System.Data.OleDb.OleDbCommand

        b = "UPDATE S3USERCUSTOM "
        b = b & "SET  SHOWSHORTCUTS = 'False' "
        b = b & "WHERE USERID ='" & UserId.ToString
        b = b & "'"
        comm.CommandText = b
        comm.Connection = myOleConnection
        Try
            comm.ExecuteScalar()
        Catch ex As Exception
        End Try
        checkfordesktop()
    End Sub

    ''' <summary>
    ''' Mirror of the hide handler. Storing 'True' and re-reading makes checkfordesktop set the flag
    ''' and rebuild the labels.
    ''' </summary>
    Private Sub showShortcuts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showShortcuts.Click

        Dim b As String = ""
        Dim comm As System.Data.OleDb.OleDbCommand
        comm = New System.Data.OleDb.OleDbCommand

        b = "UPDATE S3USERCUSTOM "
        b = b & "SET  SHOWSHORTCUTS = 'True' "
        b = b & "WHERE USERID ='" & UserId.ToString
        b = b & "'"
        comm.CommandText = b
        comm.Connection = myOleConnection
        Try
            comm.ExecuteScalar()
        Catch ex As Exception
        End Try
        checkfordesktop()
    End Sub

#End Region

    Private Sub cancelbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelbtn.Click


    End Sub

    ''' <summary>
    ''' After bMyShorts is set here, later clicks select the page by the literal caption "My
    ''' Shortcuts", so that caption and the one assigned below must stay identical. FormStart runs
    ''' only after the page has been added and selected.
    ''' </summary>
    Private Sub openMyShortcuts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles openMyShortcuts.Click
        Dim f As frmBellerophon = Me
        If bMyShorts = False Then
            'Create my new tab page
            Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
            'load my form
            Dim myForm As New frmShortcutPage
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = f
            myForm.myMum = f
            bMyShorts = True
            'Add the tabpage to the control
            myNewTabPage.Controls.Add(myForm)
            myNewTabPage.Text = "My Shortcuts"
            myNewTabPage.ImageIndex = 29
            Me.xtcMain.TabPages.Add(myNewTabPage)
            Me.xtcMain.SelectedTabPage = myNewTabPage
            myForm.FormStart()

        Else
            s3GBCode.SelectNewTabPage(xtcMain, "My Shortcuts")
        End If

    End Sub

    ''' <summary>
    ''' CanUserAccessNew is checked with this form's name and the clicked item's Name; when it
    ''' returns anything other than True, nothing happens. After formstart, the machine buttons are
    ''' enabled. Unlike the handlers below, no screen log entry is written.
    ''' </summary>
    Private Sub nbiMachines_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMachines.LinkClicked
        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bMyMachines = False Then
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                'load my form
                Dim myForm As New frmMachines
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = f
                myForm.myMum = f
                bMyMachines = True
                'Add the tabpage to the control
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "Machine Lists"
                myNewTabPage.ImageIndex = 15
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
                myForm.formstart()
                myForm.allowMachineBtns(True)
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Machine Lists")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the machine list, plus a log entry. The log entry uses the nav bar's active
    ''' group caption, and the value LogUserScreen returns is kept in the form's Tag.
    ''' </summary>
    Private Sub nbiMachManage_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMachManage.LinkClicked
        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bMyMachManagement = False Then
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                'load my form
                Dim myForm As New frmMachineManagement
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.mydad = f
                myForm.mymum = f
                bMyMachManagement = True
                'Add the tabpage to the control
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "Machine Management"
                myNewTabPage.ImageIndex = 52
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
                myForm.formstart()
                myForm.Tag = s3GBCode.LogUserScreen(f.UserId, f.nbcMain.ActiveGroup.Caption, myNewTabPage.Text, f)
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Machine Management")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same single-instance pattern, keyed by bFOCOLL1. The caption used for selecting the existing
    ''' page must match the caption given to the new page.
    ''' </summary>
    Private Sub nbiFactOrdColl1_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiFactOrdColl1.LinkClicked
        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bFOCOLL1 = False Then
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                Dim myForm As New frmBoxColl
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = f
                myForm.myMum = f
                bFOCOLL1 = True
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "New Factory Order Line Collation"
                myNewTabPage.ImageIndex = 53
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
                myForm.FormStart()
                myForm.Tag = s3GBCode.LogUserScreen(f.UserId, f.nbcMain.ActiveGroup.Caption, myNewTabPage.Text, f)
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "New Factory Order Line Collation")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Here formstart runs before the page is added to xtcMain and selected. In the handlers above,
    ''' the page is added and selected first.
    ''' </summary>
    Private Sub nbiMachProcList_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMachProcList.LinkClicked
        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bMyMachineProclist = False Then
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                'load my form
                Dim myForm As New frmMachineProcessList
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = f
                myForm.myMum = f
                bMyMachineProclist = True
                'Add the tabpage to the control
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "Process List"
                myNewTabPage.ImageIndex = 32
                myForm.formstart()
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
                myForm.Tag = s3GBCode.LogUserScreen(f.UserId, f.nbcMain.ActiveGroup.Caption, myNewTabPage.Text, f)
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Process List")
            End If
        End If

    End Sub

#Region "Added in 12 Sept 2009"
    ''' <summary>
    ''' Lighter variant: no ImageIndex, no myMum, no start routine and no log entry. Only myDad is
    ''' set before the form is hosted.
    ''' </summary>
    Private Sub nbiRepTool_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRepTool.LinkClicked

        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bRepTool = False Then
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                'load my form
                Dim myForm As New frmReports2

                myForm.TopLevel = False
                myForm.myDad = f
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                bRepTool = True
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "Report Creation Tool"
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Report Creation Tool")
            End If
        End If
    End Sub
#End Region


#Region "Stock Type"
    ''' <summary>
    ''' As with the process list, FormStart runs before the page is added and selected. Repeat
    ''' clicks select the page captioned "Stock Types".
    ''' </summary>
    Private Sub nbiStockTypes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockTypes.LinkClicked
        Dim f As frmBellerophon = Me
        If s3GBCode.CanUserAccessNew(f, Me.Name, sender.name, f.UserId.ToString, True, False) = True Then
            If bStockTypes = False Then
                Dim myForm As New frmStockTypes
                Dim myNewTabPage As New DevExpress.XtraTab.XtraTabPage
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = f
                myForm.myMum = f
                bStockTypes = True
                myNewTabPage.Controls.Add(myForm)
                myNewTabPage.Text = "Stock Types"
                myNewTabPage.ImageIndex = 37
                myForm.FormStart()
                Me.xtcMain.TabPages.Add(myNewTabPage)
                Me.xtcMain.SelectedTabPage = myNewTabPage
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Stock Types")
            End If
        End If

    End Sub
#End Region

End Class
