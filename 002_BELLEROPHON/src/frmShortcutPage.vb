' Lets a user build, rename, recolour, reorder, delete and show or hide desktop shortcuts, each
' stored as one s3SHORTCUTS row tied to the user's USERID. FormStart must run after myDad is set,
' because almost every query reads its UserId and connections. It fills the icon lists, reads the
' colour, gathers the available screens, draws the shortcut labels and sets the show/hide buttons,
' and only then clears bLoad. Six panels act as pages: 1 picks a screen and icon, 2 previews and
' names it, 3 is the options menu, 4 deletes, 5 picks a shortcut to edit and 6 edits it. The
' button handlers switch between them. After each change the form redraws through
' refreshShortcutList and asks myDad to redraw its desktop.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Public Class frmShortcutPage
    ''' <summary>
    ''' Caption of the screen picked in ListBoxControl1, set on selection change and used as the
    ''' default name on the preview page.
    ''' </summary>
    Dim shortcutName As String = ""
    Dim newShortcutName As String
    Dim noOfShortcuts As Integer

    Dim globcount As Integer = 0
    ''' <summary>
    ''' Parent form that supplies UserId, the ADODB and OleDb connections, the desktop
    ''' FlowLayoutPanel1 and the desktop refresh methods; it must be assigned before FormStart.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Used only on dispose to clear its bMyShorts flag; if it was never assigned, that step fails
    ''' inside its own Try and is ignored.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Packed ARGB colour read from the user's shortcut rows; 0 means no colour was stored and is
    ''' shown as black.
    ''' </summary>
    Dim iCol As Integer = 0

    ''' <summary>
    ''' Label of the currently selected shortcut; a Tag of "0" means nothing is selected, which both
    ''' move buttons test before acting.
    ''' </summary>
    Private myGlobalLbl As New DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' After a refresh this is one more than the number of labels, because counting starts at 1 and
    ''' adds one per row; with 3 shortcuts it ends at 4, so position 3 (iCnt - 1) is the last. With
    ''' no rows it stays 0.
    ''' </summary>
    Dim iCnt As Integer = 0
    ''' <summary>
    ''' True until FormStart finishes, so the colour that GetShortCutColour puts into ceFore does
    ''' not fire a database update in ceFore_EditValueChanged.
    ''' </summary>
    Dim bLoad As Boolean = True
    Public Sub FormStart()
        ' Starts with no selection, so ReSelectLabel looks for tag "0" on the first refresh and
        ' matches none of the real shortcut tags.
        myGlobalLbl.Tag = "0"
        Me.PopIcons()
        Me.GetShortCutColour()
        Me.refreshScreenList()
        Me.refreshShortcutList()
        Me.checkforbtns()
        bLoad = False
    End Sub
    ''' <summary>
    ''' Adds one blank-text item per image with image index i to both icon lists, so a list's
    ''' SelectedIndex equals the ImageCollection1 index that is stored as SCICON and read back on
    ''' the edit page.
    ''' </summary>
    Private Sub PopIcons()
        Dim i As Int16 = 0
        For i = 0 To ImageCollection1.Images.Count - 1
            ImageListBoxControl1.Items.Add("", i)
            ImageListBoxControl2.Items.Add("", i)
        Next
    End Sub
    ''' <summary>
    ''' Reads iCOL from a single row of the user's shortcuts. The colour handler writes the same
    ''' iCOL to every row of the user, so one row is enough to show the current colour; any failure
    ''' is swallowed and ceFore is left unchanged.
    ''' </summary>
    Private Sub GetShortCutColour()
        Dim selectShortcutsCmd As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "SELECT TOP 1 iCOL from s3SHORTCUTS WHERE USERID=" & myDad.UserId.ToString
        selectShortcutsCmd.CommandText = mySQL
        selectShortcutsCmd.Connection = myDad.myOleConnection
        Try
            iCol = s3GBCode.FixNullInt(selectShortcutsCmd.ExecuteScalar)
            ' Zero selects black; any other value is treated as a packed ARGB integer, the same
            ' form ToArgb writes on save.
            If iCol = 0 Then
                ceFore.Color = Color.Black
            Else
                ceFore.Color = Color.FromArgb(iCol)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds two parallel lists: ListBoxControl1 holds the tab captions shown to the user and
    ''' ListBoxControl2 the form names at the same indices, which
    ''' ListBoxControl1_SelectedIndexChanged keeps aligned.
    ''' </summary>
    Public Sub refreshScreenList()
        Me.ListBoxControl1.Items.Clear()
        Me.ListBoxControl2.Items.Clear()

        PopOpenForms1(myDad)
        Me.LabelControl1.Visible = True
        Me.LabelControl1.Text = "Currently (" & Me.ListBoxControl1.Items.Count & ") forms available"

    End Sub
    ''' <summary>
    ''' Lists the name of every form in Application.OpenForms, writing "Unknown" for a form whose
    ''' Name is blank.
    ''' </summary>
    Private Sub PopOpenForms(ByVal myLbox As DevExpress.XtraEditors.ListBoxControl)
        myLbox.Items.Clear()
        Dim i As Int16 = 0
        For i = 0 To Application.OpenForms.Count - 1
            If Application.OpenForms(i).Name = "" Then
                myLbox.Items.Add("Unknown")
            Else
                myLbox.Items.Add(Application.OpenForms(i).Name)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Walks myDad's control tree. It descends into any container with more than one child without
    ''' a caption, and into each tab page with that page's Text as the caption. A form is listed
    ''' only when it was reached with a non-empty caption, so only forms placed directly on a tab
    ''' page appear. This form and names already listed are skipped.
    ''' </summary>
    Private Sub PopOpenForms1(ByVal myParentCont As Control, Optional ByVal myContText As String = "")
        Dim myCont As Control
        For Each myCont In myParentCont.Controls
            If myCont.Controls.Count > 1 Then
                PopOpenForms1(myCont)
            End If

            If TypeOf myCont Is DevExpress.XtraTab.XtraTabControl Then
                Dim TC As DevExpress.XtraTab.XtraTabControl = myCont
                Dim myTp As DevExpress.XtraTab.XtraTabPage
                For Each myTp In TC.TabPages
                    PopOpenForms1(myTp, myTp.Text)
                Next
            End If

            If TypeOf myCont Is Form Or TypeOf myCont Is DevExpress.XtraEditors.XtraForm Then
                If myCont.Name = Me.Name Then
                Else
                    ' Checking the names list, not the captions, keeps each form listed once and
                    ' both lists the same length.
                    If Not Me.ListBoxControl2.Items.Contains(myCont.Name) Then
                        If myContText <> "" Then
                            Me.ListBoxControl1.Items.Add(myContText)
                            Me.ListBoxControl2.Items.Add(myCont.Name)
                        End If

                    End If
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Renumbers iOrder first so labels are numbered 1..n. It then reads the user's rows twice: an
    ''' ADODB recordset builds the desktop-style labels, and an OleDb DataTable feeds four list
    ''' boxes. Because the four list boxes share one DataTable, the delete and edit handlers can
    ''' read the key from ListBoxControl5.Text for the row picked in ListBoxControl4 or
    ''' ListBoxControl6. Finally it applies the user's show-shortcuts setting to the parent.
    ''' </summary>
    Sub refreshShortcutList()
        FlowLayoutPanel1.Visible = False
        Renum()
        Dim mySql As String = ""

        Dim sQuery As String
        Dim dataAdapter1 As System.Data.OleDb.OleDbDataAdapter

        Dim dataTable1 As System.Data.DataTable
        Dim myrs As New ADODB.Recordset

        ' ISNULL turns a missing colour into 0, which the label loop treats as black.
        mySql = "SELECT SCNAME, SCICON, FORMID, SYSSHORTCUTS, FORMNAME, ISNULL(iCOL,0) AS COL, iOrder "
        mySql = mySql & "FROM s3SHORTCUTS "
        mySql = mySql & "WHERE USERID =" & myDad.UserId.ToString & " order by iorder,sysshortcuts"

        myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        sQuery = mySql


        dataAdapter1 = New System.Data.OleDb.OleDbDataAdapter(sQuery, myDad.myOleConnection)

        dataTable1 = New System.Data.DataTable("Active Shortcuts")
        dataAdapter1.Fill(dataTable1)
        ListBoxControl4.DataSource = dataTable1
        ListBoxControl4.DisplayMember = "SCNAME"

        ListBoxControl5.DataSource = dataTable1
        ListBoxControl5.DisplayMember = "SYSSHORTCUTS"

        ListBoxControl7.DataSource = dataTable1
        ListBoxControl7.DisplayMember = "FORMID"

        ListBoxControl6.DataSource = dataTable1
        ListBoxControl6.DisplayMember = "SCNAME"

        ' Keeps the selected shortcut's key before the labels are rebuilt and resets the selection
        ' to a detached label with Tag "0". ReSelectLabel then restores the selection by key, so
        ' after a move the same shortcut stays selected.
        Dim selTag As String = CStr(myGlobalLbl.Tag)
        myGlobalLbl = New DevExpress.XtraEditors.LabelControl
        myGlobalLbl.Tag = "0"
        Me.FlowLayoutPanel1.Controls.Clear()

        Dim myFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim myIcon As Integer = Me.ImageListBoxControl1.SelectedIndex
        iCnt = 0
        If myrs.RecordCount > 0 Then
            iCnt = 1
            myrs.MoveFirst()
            While Not myrs.EOF
                Dim myRecNumLabel As New DevExpress.XtraEditors.LabelControl
                With myRecNumLabel
                    .MinimumSize = New Size(60, 70)
                    .Text = myrs.Fields("SCNAME").Value
                    .Name = "lbl|" & myrs.Fields("sysshortcuts").Value.ToString
                    If myrs.Fields("COL").Value = 0 Then
                        .ForeColor = Color.Black
                    Else
                        .ForeColor = Color.FromArgb(myrs.Fields("COL").Value)
                    End If

                    ' Height grows with the name, 2.5 pixels per character, but MinimumSize keeps
                    ' at least 70; a 29-character name gives 72.5 and is the shortest that goes
                    ' past the minimum.
                    .Height = Len(.Text) * 2.5
                    .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
                    .Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
                    .Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Font = myFont

                    .Appearance.ImageList = ImageCollection1
                    ' SCICON is the icon's index in ImageCollection1, saved from the icon list's
                    ' SelectedIndex.
                    .Appearance.Image = ImageCollection1.Images.Item(myrs.Fields("SCICON").Value)
                    .ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.TopCenter
                    .Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
                    'Has it been done before????
                    If s3GBCode.FixNullInt(myrs.Fields("iOrder").Value) = 0 Then
                        ' AccessibleName holds the 1-based position the move buttons compare
                        ' against, Tag holds the sysshortcuts key and AccessibleDescription holds
                        ' the FORMID.
                        .AccessibleName = iCnt
                        s3GBCode.UpdateData("s3SHORTCUTS", "iORDER", iCnt.ToString, "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                    Else
                        .AccessibleName = myrs.Fields("iOrder").Value
                    End If
                    .Tag = myrs.Fields("sysshortcuts").Value.ToString
                    .Cursor = Cursors.Hand
                    .AccessibleDescription = myrs.Fields("FORMID").Value
                    AddHandler myRecNumLabel.Click, AddressOf clickShortcut
                End With

                FlowLayoutPanel1.Controls.Add(myRecNumLabel)
                iCnt = iCnt + 1
                myrs.MoveNext()
            End While
        End If
        ' If no new label carries the saved key, myGlobalLbl keeps Tag "0" and the move buttons do
        ' nothing until a label is clicked.
        ReSelectLabel(selTag)

        'make the flow layout panel visible depending if the shortcuts needs to be visible or not

        Dim mySQL1 As String = ""
        Dim myRs2 As New ADODB.Recordset

        ' A null setting reads as 'False'. When the user has no S3USERCUSTOM row, the parent
        ' panel's visibility is left as it was.
        mySQL1 = "SELECT ISNULL(SHOWSHORTCUTS,'False') AS SHOWSHORTS FROM S3USERCUSTOM "

        mySQL1 = mySQL1 & " WHERE USERID ='" & myDad.UserId
        mySQL1 = mySQL1 & "'"
        myRs2.Open(mySQL1, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRs2.RecordCount > 0 Then
            If myRs2.Fields("SHOWSHORTS").Value = True Then
                myDad.FlowLayoutPanel1.Visible = True
            Else
                myDad.FlowLayoutPanel1.Visible = False
            End If
        End If

        Me.LabelControl6.Visible = True
        ' Both counts are read before the recordset is closed below.
        Me.LabelControl6.Text = "Currently (" & myrs.RecordCount & ") shortcuts saved"

        Me.LabelControl9.Visible = True
        Me.LabelControl9.Text = "Currently (" & myrs.RecordCount & ") shortcuts saved"
        myrs.Close()
        myRs2.Close()
        ' The panel is hidden at the start of the method and only shown again once all labels are
        ' added.
        FlowLayoutPanel1.Visible = True
    End Sub
    ''' <summary>
    ''' Looks up the clicked label's FORMID by its sysshortcuts Tag and shows it. It then moves the
    ''' Simple border from the previous selection to the clicked label, which becomes myGlobalLbl. A
    ''' failed lookup shows an error box and leaves the selection unchanged.
    ''' </summary>
    Private Sub clickShortcut(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim formId As String = ""
            formId = s3GBCode.GetText("formid", "s3SHORTCUTS", "sysshortcuts=" & sender.tag.ToString, myDad)
            Me.lblShortCutInfo.Text = "Shortcut opens '" & formId & "' screen when clicked."
            myGlobalLbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
            myGlobalLbl = sender
            sender.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error accessing shortcut info.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the parent flag does not skip deleting the
    ''' user-screen record keyed by this form's Tag.
    ''' </summary>
    Private Sub frmShortcutPage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bMyShorts = False
        Catch ex As Exception

        End Try
        'delete the user screen here
        Try
            'the tag is the irecno
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens on the options menu (panel 3) and hooks hover help onto every control of the form.
    ''' </summary>
    Private Sub frmShortcutPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"

        ItterateControls(Me)
    End Sub
    ''' <summary>
    ''' Shows the new-shortcut page and reloads the screen list, so screens opened since the last
    ''' visit can be picked.
    ''' </summary>
    Private Sub newShortcutBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newShortcutBtn.Click
        'show panel 1
        Me.PanelControl1.Visible = True
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = False
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "New Shortcut"
        Me.refreshScreenList()
    End Sub

    ''' <summary>
    ''' Both a screen and an icon must be selected. The default name is the screen caption held in
    ''' shortcutName.
    ''' </summary>
    Private Sub previewShortcutBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles previewShortcutBtn.Click
        'they must choose a form and an icon
        If Me.ListBoxControl1.SelectedIndex = -1 Or Me.ImageListBoxControl1.SelectedIndex = -1 Then
            s3GBCode.cMsgBoxOK("Ok", "Please select a valid screen and an icon", "New shortcut", False, False)
        Else

            'show panel 2
            Me.PanelControl1.Visible = False
            Me.PanelControl2.Visible = True
            Me.PanelControl3.Visible = False
            Me.PanelControl4.Visible = False
            Me.PanelControl5.Visible = False
            Me.PanelControl6.Visible = False
            Dim myScIcon As Integer = 0
            myScIcon = Me.ImageListBoxControl1.SelectedIndex
            Me.previewLbl.Appearance.Image = ImageCollection1.Images.Item(myScIcon)
            Me.previewLbl.Text = shortcutName
            Me.LabelControl15.Text = "Form to open: " & Me.ListBoxControl1.Text
            ' Setting the text box fires its EditValueChanged, which copies the same text back
            ' into previewLbl.
            Me.shortcutNameTxtBox.Text = Me.previewLbl.Text

        End If
    End Sub
    ''' <summary>
    ''' Inserts a new shortcut row for the current user, then redraws and returns to the options
    ''' menu.
    ''' </summary>
    Private Sub saveShortcutBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveShortcutBtn.Click

        If Trim(shortcutNameTxtBox.Text) = "" Then
            s3GBCode.cMsgBoxOK("Ok", "You must enter a name for the shortcut.", "Information", False, False)
            Exit Sub
        Else

            Dim myScIcon As Integer = 0

            myScIcon = Me.ImageListBoxControl1.SelectedIndex

            '
            'show panel 3 and add the new control
            '
            newShortcutName = shortcutNameTxtBox.Text

            Dim mySql As String = ""
            Dim insertCmd As New OleDb.OleDbCommand

            ' OleDb parameters are positional, so the AddWithValue calls must follow this column
            ' order; the parameter names are not used for matching. iOrder is not supplied here,
            ' and Renum numbers the row on the following refresh.
            mySql = "INSERT INTO S3SHORTCUTS (SCNAME, SCICON, USERID, FORMID, SYSSHORTCUTS, FORMNAME, iCOL)"
            mySql = mySql & " VALUES (?, ?, ?, ?, ?, ?, ?)"
            insertCmd.CommandText = mySql
            insertCmd.Connection = myDad.myOleConnection
            insertCmd.Parameters.AddWithValue("@SCNAME", newShortcutName)
            insertCmd.Parameters.AddWithValue("@SCICON", myScIcon.ToString)
            insertCmd.Parameters.AddWithValue("@USERID", myDad.UserId.ToString)
            insertCmd.Parameters.AddWithValue("@FORMID", Me.ListBoxControl1.Text)
            ' GetNewSeed supplies the sysshortcuts key that labels, deletes and edits later use to
            ' find this row.
            insertCmd.Parameters.AddWithValue("@SYSSHORTCUTS", s3GBCode.GetNewSeed(myDad).ToString)
            ' ListBoxControl2 is kept at the same index as ListBoxControl1, so this is the form
            ' name behind the chosen caption.
            insertCmd.Parameters.AddWithValue("@FORMNAME", Me.ListBoxControl2.Text)
            ' Saves the current colour picker value, so the new shortcut matches the colour of the
            ' existing ones.
            insertCmd.Parameters.AddWithValue("@iCOL", ceFore.Color.ToArgb)
            ' This call has no Try, so a database error here leaves the form on the preview page.
            insertCmd.ExecuteNonQuery()

            refreshShortcutList()

            Me.PanelControl1.Visible = False
            Me.PanelControl2.Visible = False
            Me.PanelControl3.Visible = True
            Me.PanelControl4.Visible = False
            Me.PanelControl5.Visible = False
            Me.PanelControl6.Visible = False
            ' Clearing both selections makes the next new shortcut start with no screen or icon
            ' chosen.
            Me.ListBoxControl1.SelectedIndex = -1
            Me.ImageListBoxControl1.SelectedIndex = -1
            Me.LabelControl12.Text = "Shortcut Options"

            myDad.checkfordesktop()

        End If


    End Sub
    ''' <summary>
    ''' cMsgBox returns 1 for the first button ("Yes"); only then are all of the user's rows
    ''' deleted, the list redrawn and the parent desktop refreshed.
    ''' </summary>
    Private Sub deleteAllBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteAllBtn.Click

        'delete all data
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to delete all your shortcuts?", "Warning", False, False) = 1 Then

            Dim mySql As String = ""
            Dim myrs As New ADODB.Recordset

            mySql = "DELETE FROM S3SHORTCUTS WHERE"
            mySql = mySql & " USERID =  '" & myDad.UserId
            mySql = mySql & "'"
            myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            refreshShortcutList()

            myDad.checkfordesktop()


        End If
    End Sub
    ''' <summary>
    ''' The delete page opens with no selection, so deleteSelected_Click asks the user to pick a
    ''' shortcut first.
    ''' </summary>
    Private Sub deleteSelectedBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteSelectedBtn.Click
        'show panel 4
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = False
        Me.PanelControl4.Visible = True
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.ListBoxControl4.SelectedIndex = -1
        Me.LabelControl12.Text = "Delete Shortcut"
    End Sub

    ''' <summary>
    ''' Goes from the preview page back to page 1 and keeps the screen and icon selections.
    ''' </summary>
    Private Sub backBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backBtn.Click
        'show panel 1 again
        PanelControl1.Visible = True
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = False
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    Private Sub RefreshBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        refreshShortcutList()
    End Sub

    ''' <summary>
    ''' Shows the chosen icon with the name "Icon n", where n is the index plus one; index 0 gives
    ''' "Icon 1".
    ''' </summary>
    Private Sub test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'this switches the images
        Dim myScIcon As Integer = 0
        myScIcon = Me.ImageListBoxControl1.SelectedIndex
        Me.previewLbl.Appearance.Image = ImageCollection1.Images.Item(myScIcon)
        Me.previewLbl.Text = "Icon " & myScIcon + 1
        Me.shortcutNameTxtBox.Text = Me.previewLbl.Text
    End Sub

    ''' <summary>
    ''' This copy runs one way only, from the text box to the preview label.
    ''' </summary>
    Private Sub shortcutNameTxtBox_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shortcutNameTxtBox.EditValueChanged
        'sets the shortcut name to be the same as the label
        'thus it can be changed manually
        Me.previewLbl.Text = Me.shortcutNameTxtBox.Text
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Keeps the hidden form-name list at the same index as the caption list; any exception, such
    ''' as an index out of range, is swallowed.
    ''' </summary>
    Private Sub ListBoxControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        Try
            shortcutName = Me.ListBoxControl1.Text
            Me.ListBoxControl2.SelectedIndex = Me.ListBoxControl1.SelectedIndex

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Leaves the new-shortcut page for the options menu and clears both selections.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        'show panel3
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.ListBoxControl1.SelectedIndex = -1
        Me.ImageListBoxControl1.SelectedIndex = -1
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    ''' <summary>
    ''' Gets the user's granted options through the security tables and returns True when any row's
    ''' sFORMNAME equals the selected caption in ListBoxControl1. When an exception is caught,
    ''' execution leaves the Function without a Return, so VB yields False.
    ''' </summary>
    Private Function CheckUserAccess() As Boolean
        Try
            Dim bAccess As Boolean = False

            Dim mySql As String = ""
            Dim myRs As New ADODB.Recordset

            mySql = "SELECT s3SECURITYACCESS.USERID, s3SECURITYBUTTONS.bBUTTONNAME, s3SECURITYBUTTONS.bBUTTONSYSNAME, s3SECURITYFORMS.sSCREENNAME, s3SECURITYFORMS.sFORMNAME, "
            mySql = mySql & "s3SECURITYMODULES.mMODULENAME FROM s3SECURITYFORMS LEFT OUTER JOIN s3SECURITYMODULES ON s3SECURITYFORMS.mMODULEID = s3SECURITYMODULES.SYSID RIGHT "
            mySql = mySql & "OUTER JOIN s3SECURITYBUTTONS ON s3SECURITYFORMS.SYSID = s3SECURITYBUTTONS.fFORMID RIGHT OUTER JOIN s3SECURITYACCESS ON s3SECURITYBUTTONS.SYSID "
            mySql = mySql & "= s3SECURITYACCESS.oOPTIONID "
            mySql = mySql & "WHERE s3SECURITYACCESS.USERID = " & Str(myDad.UserId)
            myRs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While Not myRs.EOF
                    If Me.ListBoxControl1.Text = myRs.Fields("sFORMNAME").Value Then
                        bAccess = True
                        Exit While
                    End If
                    myRs.MoveNext()
                End While
            End If
            myRs.Close()
            Return bAccess
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Deletes one shortcut by its sysshortcuts key, read from ListBoxControl5, which shares the
    ''' DataTable with ListBoxControl4. After the delete it redraws (Renum closes the gap in the
    ''' order), returns to the menu and refreshes the parent desktop.
    ''' </summary>
    Private Sub deleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteSelected.Click

        'check that there is still a shortcut selected
        If Me.ListBoxControl4.SelectedIndex = -1 Then
            s3GBCode.cMsgBoxOK("Ok", "Please select a shortcut to delete", "Delete shortcut", False, False)
            Exit Sub
        Else
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to delete your " & Me.ListBoxControl4.Text & " shortcut?", "Warning", False, False) = 1 Then
                '
                'delete the selected shortcut from the s3shortcuts table
                '
                Dim mySql As String = ""
                Dim myrs As New ADODB.Recordset

                mySql = "DELETE FROM S3SHORTCUTS WHERE "
                ' Single quotes in the key are doubled before it is placed inside the quoted SQL
                ' literal.
                mySql = mySql & "SYSSHORTCUTS = '" & Replace(Me.ListBoxControl5.Text, "'", "''")
                mySql = mySql & "'"
                myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                '
                'refresh the shortcut list
                '
                refreshShortcutList()

                Me.PanelControl1.Visible = False
                Me.PanelControl2.Visible = False
                Me.PanelControl3.Visible = True
                Me.PanelControl4.Visible = False
                Me.PanelControl5.Visible = False
                Me.PanelControl6.Visible = False
                Me.ListBoxControl4.SelectedIndex = -1
                Me.LabelControl12.Text = "Shortcut Options"

                myDad.checkfordesktop()


            Else
                Exit Sub
            End If

        End If

    End Sub

    Private Sub backbtndeletepanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backbtndeletepanel.Click
        'return back to the main menu
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    ''' <summary>
    ''' Opens the list of shortcuts to edit.
    ''' </summary>
    Private Sub editshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editshortcut.Click
        'show the edit page
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = False
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = True
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Edit Shortcut"
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        'back to main menu
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    ''' <summary>
    ''' Runs only when a shortcut is selected in ListBoxControl6. It loads that row's name and icon
    ''' by the key in ListBoxControl5 and opens the edit page.
    ''' </summary>
    Private Sub editbtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editbtn.Click
        If Me.ListBoxControl6.SelectedItems.Count = 0 Then
            Exit Sub
        Else

            'set the edit fields of the shortcut
            Dim mySql As String = ""
            Dim myrs As New ADODB.Recordset

            mySql = "SELECT SCNAME, SCICON FROM S3SHORTCUTS WHERE "
            mySql = mySql & "SYSSHORTCUTS = '" & Replace(Me.ListBoxControl5.Text, "'", "''")
            mySql = mySql & "'"
            myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            Me.TextEdit1.Text = myrs.Fields("SCNAME").Value
            ' The stored icon index selects the same image in ImageListBoxControl2, because
            ' PopIcons filled both icon lists identically.
            Me.ImageListBoxControl2.SelectedIndex = myrs.Fields("SCICON").Value
            Me.LabelControl16.Text = "Form to open: " & Me.ListBoxControl7.Text
            myrs.Close()

            Me.PanelControl1.Visible = False
            Me.PanelControl2.Visible = False
            Me.PanelControl3.Visible = False
            Me.PanelControl4.Visible = False
            Me.PanelControl5.Visible = False
            Me.PanelControl6.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub SimpleButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        'back to main menu
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    ''' <summary>
    ''' Writes the new name and icon to the row whose key is in ListBoxControl5; FORMID, colour and
    ''' order are not changed. The positional ? parameters must stay in the order name, icon, key.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        'save shortcut changes
        If Trim(TextEdit1.Text) = "" Then
            s3GBCode.cMsgBoxOK("Ok", "You must enter a name for the shortcut.", "Information", False, False)
            Exit Sub
        Else
            Dim mySql As String = ""
            Dim updateCmd As New OleDb.OleDbCommand

            mySql = "UPDATE S3SHORTCUTS "
            mySql = mySql & "SET  SCNAME = ?"
            mySql = mySql & ", SCICON = ?"
            mySql = mySql & " WHERE SYSSHORTCUTS = ?"
            updateCmd.CommandText = mySql
            updateCmd.Connection = myDad.myOleConnection
            updateCmd.Parameters.AddWithValue("@SCNAME", TextEdit1.Text)
            updateCmd.Parameters.AddWithValue("@SCICON", Me.ImageListBoxControl2.SelectedIndex.ToString)
            updateCmd.Parameters.AddWithValue("@SYSSHORTCUTS", Me.ListBoxControl5.Text)
            updateCmd.ExecuteNonQuery()

            ' Only panels 6 and 3 are switched, since this button lives on page 6 and the other
            ' panels are already hidden.
            Me.PanelControl6.Visible = False
            Me.PanelControl3.Visible = True
            refreshShortcutList()
            Me.LabelControl12.Text = "Shortcut Options"
            myDad.checkfordesktop()
        End If


    End Sub

    ''' <summary>
    ''' Goes from the edit-details page back to the edit list.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        'back 
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = False
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = True
        Me.PanelControl6.Visible = False
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        'cancel
        Me.PanelControl1.Visible = False
        Me.PanelControl2.Visible = False
        Me.PanelControl3.Visible = True
        Me.PanelControl4.Visible = False
        Me.PanelControl5.Visible = False
        Me.PanelControl6.Visible = False
        Me.LabelControl12.Text = "Shortcut Options"
    End Sub

    ''' <summary>
    ''' Clicked while shortcuts are shown, so it hides them. Concatenating the Boolean writes the
    ''' text "False", the same form the ISNULL default uses when the setting is read. The parent
    ''' desktop is then redrawn and the two toggle buttons swap.
    ''' </summary>
    Private Sub shownbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shownbtn.Click
        myDad.bShowShortcuts = False

        'update the database and the desktop shortcuts
        Dim mySql As String = ""
        Dim myrs As New ADODB.Recordset

        mySql = "UPDATE S3USERCUSTOM "
        mySql = mySql & "SET  SHOWSHORTCUTS = '" & myDad.bShowShortcuts
        mySql = mySql & "' WHERE USERID ='" & myDad.UserId
        mySql = mySql & "'"
        myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        myDad.checkfordesktop()
        Me.shownbtn.Visible = False
        Me.hiddenbtn.Visible = True

    End Sub
    ''' <summary>
    ''' Mirror of shownbtn_Click: it stores "True", redraws the parent and shows shownbtn again.
    ''' </summary>
    Private Sub hiddenbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hiddenbtn.Click
        myDad.bShowShortcuts = True

        'update the database and the desktop shortcuts
        Dim mySql As String = ""
        Dim myrs As New ADODB.Recordset

        mySql = "UPDATE S3USERCUSTOM "
        mySql = mySql & "SET  SHOWSHORTCUTS = '" & myDad.bShowShortcuts
        mySql = mySql & "' WHERE USERID ='" & myDad.UserId
        mySql = mySql & "'"
        myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        myDad.checkfordesktop()
        Me.shownbtn.Visible = True
        Me.hiddenbtn.Visible = False

    End Sub

    ''' <summary>
    ''' Shows shownbtn when the stored setting is True and hiddenbtn otherwise; without an
    ''' S3USERCUSTOM row, both buttons keep their designer visibility.
    ''' </summary>
    Public Sub checkforbtns()
        Dim mySQL1 As String = ""
        Dim myRs As New ADODB.Recordset

        mySQL1 = "SELECT ISNULL(SHOWSHORTCUTS,'False') AS SHOWSHORTS FROM S3USERCUSTOM "

        mySQL1 = mySQL1 & " WHERE USERID ='" & myDad.UserId
        mySQL1 = mySQL1 & "'"
        myRs.Open(mySQL1, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRs.RecordCount > 0 Then

            If myRs.Fields("SHOWSHORTS").Value = True Then
                shownbtn.Visible = True
                hiddenbtn.Visible = False
            Else
                shownbtn.Visible = False
                hiddenbtn.Visible = True
            End If

        End If
        myRs.Close()

    End Sub

#Region "Help"
    ''' <summary>
    ''' Uses the hovered control's late-bound text as the help title, falling back to "Help" when
    ''' reading it fails or gives an empty string. The form and control names are passed so ShowHelp
    ''' can find the topic.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mHelpText As String
        Try
            mHelpText = sender.text
        Catch
            mHelpText = "Help"
        End Try
        If mHelpText = "" Then mHelpText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, mHelpText, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses depth-first so a control at any depth gets the hover-help handler; errors adding a
    ''' handler are ignored per control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control) 'If the control you choose has controls this routine will figure them all out...

        Dim Control As Control
        For Each Control In ParentCont.Controls
            If Control.Controls.Count > 0 Then
                ItterateControls(Control)
            End If
            Try
                AddHandler Control.MouseHover, AddressOf DoHelp 'adds a handler for the mouse hover event to the sub call
            Catch ex As Exception

            End Try

        Next

    End Sub
#End Region

    ''' <summary>
    ''' Outside loading, writes the chosen ARGB colour to every shortcut row of the user, then
    ''' redraws both this form and the parent so the labels take the new colour; errors are ignored.
    ''' </summary>
    Private Sub ceFore_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceFore.EditValueChanged
        If bLoad = False Then
            Try
                s3GBCode.UpdateData("s3SHORTCUTS", "iCOL", ceFore.Color.ToArgb.ToString, "USERID=" & myDad.UserId.ToString, myDad)
                refreshShortcutList()
                myDad.refreshShortcutList()

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected label (Tag not "0") that is not already at position 1. After the swap,
    ''' refreshShortcutList renumbers and reselects the same shortcut by its key.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        If myGlobalLbl.Tag <> "0" Then
            If myGlobalLbl.AccessibleName <> "1" Then
                SwapOrder(True, CShort(myGlobalLbl.AccessibleName))
                refreshShortcutList()
                myDad.refreshShortcutList()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks a move when the selected label is at the last position, iCnt - 1; with 4 shortcuts
    ''' iCnt is 5 and position 4 cannot move down.
    ''' </summary>
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        If myGlobalLbl.Tag <> "0" Then
            If CDbl(myGlobalLbl.AccessibleName) <> iCnt - 1 Then
                SwapOrder(False, CShort(myGlobalLbl.AccessibleName))
                refreshShortcutList()
                myDad.refreshShortcutList()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the label whose Tag equals myID the Simple border and makes it myGlobalLbl; every
    ''' other label gets the default border.
    ''' </summary>
    Private Sub ReSelectLabel(ByVal myID As String)
        Dim o As Control

        For Each o In FlowLayoutPanel1.Controls
            If TypeOf o Is DevExpress.XtraEditors.LabelControl Then
                Dim temp As DevExpress.XtraEditors.LabelControl = DirectCast(o, DevExpress.XtraEditors.LabelControl)
                If temp.Tag = myID Then
                    temp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
                    myGlobalLbl = temp
                Else
                    temp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Swaps the order values of the selected shortcut and its neighbour by passing the expressions
    ''' iOrder+1 and iOrder-1 as new values. Rows are visited once each, in ascending order. Moving
    ''' up from 3: the row at 2 becomes 3 and the row at 3 becomes 2. Moving down from 3: the row at
    ''' 3 becomes 4 and the row at 4 becomes 3.
    ''' </summary>
    Private Sub SwapOrder(ByVal bUp As Boolean, ByVal myVal As Int16)
        Dim mySql As String = ""
        mySql = "SELECT sysshortcuts,iOrder FROM s3SHORTCUTS WHERE userid=" & myDad.UserId.ToString & " order by iorder,sysshortcuts"
        Dim myrs As New ADODB.Recordset
        myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myrs.RecordCount > 0 Then

            myrs.MoveFirst()

            While Not myrs.EOF
                'swap any items with the neighbouring 
                If bUp Then
                    ' Comparisons use the values read when the recordset was opened, so each of
                    ' the two rows matches only once.
                    If myrs.Fields("iOrder").Value = myVal - 1 Then
                        s3GBCode.UpdateData("s3SHORTCUTS", "iOrder", "iOrder+1", "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                    End If
                    If myrs.Fields("iOrder").Value = myVal Then
                        s3GBCode.UpdateData("s3SHORTCUTS", "iOrder", "iOrder-1", "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                    End If

                Else
                    If myrs.Fields("iOrder").Value = myVal + 1 Then
                        s3GBCode.UpdateData("s3SHORTCUTS", "iOrder", "iOrder-1", "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                    End If
                    If myrs.Fields("iOrder").Value = myVal Then
                        s3GBCode.UpdateData("s3SHORTCUTS", "iOrder", "iOrder+1", "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                    End If
                End If
                myrs.MoveNext()
            End While
        End If
        myrs.Close()
    End Sub
    ''' <summary>
    ''' Rewrites iOrder as 1, 2, 3… in the current order, with ties broken by sysshortcuts. This
    ''' closes gaps left by deletes and gives new rows a number; for example, orders 2, 5, 5 become
    ''' 1, 2, 3.
    ''' </summary>
    Private Sub Renum()
        Dim mySql As String = ""
        mySql = "SELECT sysshortcuts,iOrder FROM s3SHORTCUTS WHERE userid=" & myDad.UserId.ToString & " order by iorder,sysshortcuts"
        Dim myrs As New ADODB.Recordset
        Dim lCount As Int16 = 1
        myrs.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myrs.RecordCount > 0 Then

            myrs.MoveFirst()

            While Not myrs.EOF
                s3GBCode.UpdateData("s3SHORTCUTS", "iOrder", lCount.ToString, "sysshortcuts=" & myrs.Fields("sysshortcuts").Value.ToString, myDad)
                lCount = lCount + 1
                myrs.MoveNext()
            End While
        End If
        myrs.Close()
    End Sub
End Class
