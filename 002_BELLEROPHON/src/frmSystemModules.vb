''' <summary>
''' Form for viewing and changing the licence keys stored in agSERIALS: a company key (CODE A), a
''' system version key (CODE B), and module keys whose codes match the Tag of editors in pKeys.
''' GetKeys loads every row except TK and sends each one, by its code, to the company fields, to
''' ViewVer, or to PopTextKeys. The version key is decoded with the company key, and module keys are
''' checked and regenerated from a label's Tag plus the version key, so changing a key reloads or
''' regenerates the keys that depend on it. The owner must set myDad before calling FormStart,
''' because every query uses its connections. Activation sends the company key, external IP and a
''' random seed to a web service and stores the reply in s3GBDBVARS.
''' </summary>
Public Class frmSystemModules

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Owning form that supplies both the ADODB connection (myConnection) and the OleDb connection
    ''' (myOleConnection); it must be set before FormStart or any key action.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Menu whose bSysMods flag is set back to False when this form is disposed.
    ''' </summary>
    Public myMum As mySysMenu
    ''' <summary>
    ''' The four tier constants are compared exactly with the part of a decoded version key before
    ''' the "|"; only these four values count as valid.
    ''' </summary>
    Public sSME As String = "DELXSGRIFFITH1"
    Public sCOR As String = "HOMERXCSIMPSON"
    Public sENT As String = "JOHNXEMCCLANE1"
    Public sGLO As String = "OBIWANXGKENOBI"
    ''' <summary>
    ''' sCompKey and sSysKey hold the keys currently in force; the sOld values are captured on load
    ''' and written back when a save fails.
    ''' </summary>
    Dim sCompKey As String = ""
    Dim sSysKey As String = ""
    Dim sOldCompKey As String = ""
    Dim sOldSysKey As String = ""
    Public bShowMsg As Boolean = True

    ''' <summary>
    ''' Hover handler that opens help for the control under the mouse. It uses the control's text as
    ''' the title and falls back to "Help" when the late-bound Text read throws or the text is
    ''' empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sthis As String
        Try
            sthis = sender.text
        Catch ex As Exception
            sthis = "Help"
        End Try
        If sthis = "" Then sthis = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sthis, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the tree depth first, so a container's children get the hover handler before the
    ''' container does. Because AddHandler adds another handler on every call, this runs only from
    ''' Load.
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
        Next myCont
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a Nothing myMum or a failed screen removal does not
    ''' stop the other step from running.
    ''' </summary>
    Private Sub frmSystemModules_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bSysMods = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keys are loaded before the warning is shown. HelpDesk or CRM builds hide gcKeys and warn
    ''' only in non-trial builds; other builds warn unless the caller cleared bShowMsg.
    ''' </summary>
    Public Sub FormStart()
        If cnstbACTIVATED = True Then
            btnActivate.Enabled = False
        End If
        GetKeys()
        If cnstbHelpDeskVer = True Or cnstbCRMVer = True Then
            gcKeys.Visible = False
            If cnstbTrialVer = False Then s3GBCode.cMsgBoxOK("I Understand", "Please note that modifying the keys in this section will have a detremental affect on the system.", "Information", False, False)
        Else
            If bShowMsg = True Then s3GBCode.cMsgBoxOK("I Understand", "Please note that modifying the keys in this section will have a detremental affect on the system.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Reads every serial row except TK and fills the controls row by row. Each row has its own
    ''' Try, so one bad row shows an error (suppressed in HelpDesk and CRM builds) and the loop
    ''' moves on to the next.
    ''' </summary>
    Private Sub GetKeys()
        Dim MyData As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sVal As String = ""
        sSQL = "SELECT * FROM agSERIALS WHERE CODE <>'TK'"
        MyData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If MyData.RecordCount > 0 Then
            MyData.MoveFirst()
            While MyData.EOF = False
                Try
                    sVal = CType(MyData.Fields("CODE").Value, String)
                    Select Case sVal
                        ' The company key is stored encrypted: the decrypted text is shown as the
                        ' name and the raw value as the key. With no company key the version key
                        ' cannot be decoded, so its editor is locked.
                        Case "A"
                            txtCompName.Text = s3GBCode.Decrypt(CType(MyData.Fields("VALUE").Value, String))
                            sCompKey = CType(MyData.Fields("VALUE").Value, String)
                            txtCompNameKey.Text = sCompKey
                            sOldCompKey = sCompKey
                            If sCompKey = "" Then
                                txtSysVerKey.Enabled = False
                                txtSysVerKey.Properties.ReadOnly = True
                            Else
                                txtSysVerKey.Enabled = True
                                txtSysVerKey.Properties.ReadOnly = False
                            End If
                        Case "B"
                            ' Decoded with whatever company key sCompKey holds at this moment, so
                            ' it depends on the A row having been read earlier in the loop.
                            ViewVer(CType(MyData.Fields("VALUE").Value, String), sCompKey)
                        Case Else
                            ' Any code other than A or B is treated as a module key and shown in
                            ' the pKeys editor with the same Tag.
                            PopTextKeys(sVal, CType(MyData.Fields("VALUE").Value, String))
                    End Select
                Catch ex As Exception
                    If cnstbHelpDeskVer = False And cnstbCRMVer = False Then s3GBCode.cMsgBoxOK("Ok", "There was an error in getting the system keys.", "Error", False, False)
                End Try
                MyData.MoveNext()
            End While
        End If
        MyData.Close()
    End Sub

    ''' <summary>
    ''' Shows a version key and decodes it into "main|users". For example, "ABC|25" gives iIn = 4,
    ''' main "ABC" and users "25". With no "|", iIn is 0 and Mid gets a negative length and throws;
    ''' from GetKeys this ends in its per-row Catch. If no tier matches, txtSysVer and txtNoOfUsers
    ''' keep their earlier values.
    ''' </summary>
    Private Sub ViewVer(ByVal sVerKey As String, ByVal sCompKey As String)
        Dim sWholeKey As String = ""
        Dim sMainKey As String = ""
        Dim sNoOfUsers As String = ""
        Dim iIn As Short
        txtSysVerKey.Text = sVerKey
        sSysKey = sVerKey
        ' Both the current and the fallback version key are set here, so any later call also
        ' overwrites sOldSysKey.
        sOldSysKey = sVerKey
        sWholeKey = s3GBCode.DeGenKey(sVerKey, sCompKey)
        iIn = InStr(sWholeKey, "|", CompareMethod.Text)
        sMainKey = Mid(sWholeKey, 1, iIn - 1)
        sNoOfUsers = Mid(sWholeKey, iIn + 1, Len(sWholeKey))
        If sMainKey = sSME Then
            txtSysVer.Text = "SME"
            txtNoOfUsers.Text = sNoOfUsers
        End If
        If sMainKey = sCOR Then
            txtSysVer.Text = "CORPORATE"
            txtNoOfUsers.Text = sNoOfUsers
        End If
        If sMainKey = sENT Then
            txtSysVer.Text = "ENTERPRISE"
            txtNoOfUsers.Text = sNoOfUsers
        End If
        If sMainKey = sGLO Then
            txtSysVer.Text = "GLOBAL"
            txtNoOfUsers.Text = "NO LIMIT"
        End If
    End Sub

    ''' <summary>
    ''' Only direct children of pKeys are searched, and only the first editor with a matching Tag is
    ''' used. A set key turns green and locked; an empty one turns red, shows a placeholder and
    ''' stays editable. ReGenModuleKeys later treats green as meaning "key is set".
    ''' </summary>
    Private Sub PopTextKeys(ByVal sCode As String, ByVal sKey As String)
        Dim object1 As Control
        For Each object1 In pKeys.Controls
            If object1.Tag = sCode Then
                object1.Text = sKey
                If sKey <> "" Then
                    object1.ForeColor = System.Drawing.Color.Green
                    object1.Enabled = False
                Else
                    object1.ForeColor = System.Drawing.Color.Red
                    object1.Text = "KEY NOT SET"
                    object1.Enabled = True
                End If
                Exit For
            End If
        Next object1
    End Sub

    ''' <summary>
    ''' The statement is built by plain concatenation. mySetVal goes in as given, so callers add the
    ''' quotes and double any apostrophes, as the Replace calls do. ExecuteScalar runs the update
    ''' and its result is ignored.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim sSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCommand As New OleDb.OleDbCommand
        With myCommand
            .CommandText = sSQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' A version key is saved only after CheckVerKey accepts it and the user answers Yes (return
    ''' value 1). Module keys are derived from the system key, so they are regenerated. The form is
    ''' then reloaded and the TK row is deleted. If any step throws, the B row is written back to
    ''' the previous key, or to empty if there was none.
    ''' </summary>
    Private Sub txtSysVerKey_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSysVerKey.ButtonClick
        If Trim(txtSysVerKey.Text) = "" Then Exit Sub
        If CheckVerKey(txtSysVerKey.Text) = True Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to update this key? (Ensure the key you enter is a valid key as an invalid one may cause the system to stop functioning.)", "Please Confirm", False, False) = 1 Then
                Try
                    UpdateData("agSERIALS", "VALUE", "'" & Replace(txtSysVerKey.Text, "'", "''") & "'", "CODE='B'")
                    ViewVer(txtSysVerKey.Text, sCompKey)
                    sSysKey = txtSysVerKey.Text
                    ReGenModuleKeys()
                    GetKeys()
                    DeleteData("agSERIALS", "CODE='TK'", myDad)
                    s3GBCode.cMsgBoxOK("Ok", "They key was updated. Please ensure all users exit the system for the changes to take affect.", "Information", False, False)
                Catch ex As Exception
                    If sOldSysKey <> "" Then
                        UpdateData("agSERIALS", "VALUE", "'" & sOldSysKey & "'", "CODE='B'")
                    Else
                        UpdateData("agSERIALS", "VALUE", "''", "CODE='B'")
                    End If
                    s3GBCode.cMsgBoxOK("Ok", "Error updating the key. Please ensure it is a valid key.", "Error", False, False)
                End Try
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "The key you are trying to update doesn't appear to be valid. Please check and amend.", "Information", False, False)
            txtSysVerKey.Focus()
            txtSysVerKey.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Pairs each label in pLbls with the pKeys editor whose Tag equals the label name without its
    ''' first three characters (for example "lbl7" and "7"). Only keys marked green are regenerated
    ''' from the label's Tag and the new sSysKey; unset keys stay empty.
    ''' </summary>
    Private Sub ReGenModuleKeys()
        Dim object1, object2 As Control
        Dim sVal As String = ""
        For Each object1 In pLbls.Controls
            For Each object2 In pKeys.Controls
                If object2.Tag = Mid(object1.Name, 4, Len(object1.Name)) Then
                    If object2.ForeColor = System.Drawing.Color.Green Then
                        sVal = s3GBCode.GenKey(object1.Tag, sSysKey)
                        UpdateData("agSERIALS", "VALUE", "'" & sVal & "'", "CODE='" & Mid(object1.Name, 4, Len(object1.Name)) & "'")
                    End If
                End If
            Next object2
        Next object1
    End Sub

    ''' <summary>
    ''' A key is valid only if it decodes without an exception, contains "|", and its main part
    ''' equals one of the four tier constants. The user-count part is not checked.
    ''' </summary>
    Private Function CheckVerKey(ByVal sKey As String) As Boolean
        Dim bFlag As Boolean = False
        Dim bErr As Boolean = False
        Dim sWholeKey As String = ""
        Dim sMainKey As String = ""
        Dim sNoOfUsers As String = ""
        Dim iIn As Short
        Try
            sWholeKey = s3GBCode.DeGenKey(sKey, sCompKey)
        Catch ex As Exception
            bErr = True
        End Try
        If Not bErr Then
            iIn = InStr(sWholeKey, "|", CompareMethod.Text)
            If iIn <> 0 Then
                sMainKey = Mid(sWholeKey, 1, iIn - 1)
                sNoOfUsers = Mid(sWholeKey, iIn + 1, Len(sWholeKey))
                If sMainKey = sSME Then bFlag = True
                If sMainKey = sCOR Then bFlag = True
                If sMainKey = sENT Then bFlag = True
                If sMainKey = sGLO Then bFlag = True
            End If
        End If
        Return bFlag
    End Function

    Private Sub txtSysVerKey_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSysVerKey.EditValueChanged
    End Sub

    ''' <summary>
    ''' Shared save handler for all module editors. It needs a loaded system key because module keys
    ''' are derived from it. The sender is used late bound, and its Tag is the CODE written to
    ''' agSERIALS.
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtManu.ButtonClick, txtAnalysis.ButtonClick, txtCRM.ButtonClick, txtDispatch.ButtonClick, txtFinance.ButtonClick, txtStock.ButtonClick, txtCustServ.ButtonClick, txtHR.ButtonClick, txtWeb.ButtonClick, txtGoodsIn.ButtonClick, txtPDA.ButtonClick, txtReporting.ButtonClick, txtAccInt.ButtonClick, txtMultiCur.ButtonClick
        If Trim(sender.text) = "" Then Exit Sub
        If sSysKey = "" Then Exit Sub
        If CheckKey(sender.text, sender.tag) = True Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to update this key?", "Please Confirm", False, False) = 1 Then
                Try
                    UpdateData("agSERIALS", "VALUE", "'" + Replace(sender.Text, "'", "''") + "'", "CODE='" & sender.tag.ToString & "'")
                    sender.forecolor = System.Drawing.Color.Green
                    sender.enabled = False
                    s3GBCode.cMsgBoxOK("Ok", "They key was updated. Please ensure all users exit the system for the changes to take affect.", "Information", False, False)
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error updating the key.", "Error", False, False)
                End Try
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "The key you are trying to update doesn't appear to be valid. Please check and amend.", "Information", False, False)
            sender.focus()
            sender.selectall()
        End If
    End Sub

    ''' <summary>
    ''' Finds label "lbl" plus the editor's Tag (for example Tag 7 gives "lbl7"), regenerates the
    ''' expected key from that label's Tag and sSysKey, and accepts only an exact, case-sensitive
    ''' match. If no label matches, the new empty LabelControl with a Nothing Tag is used instead.
    ''' </summary>
    Private Function CheckKey(ByVal sKey As String, ByVal iVal As Short) As Boolean
        Dim bRet As Boolean = True
        Dim sCheck As String = ""
        Dim object1 As Control
        Dim objLbl As New DevExpress.XtraEditors.LabelControl
        For Each object1 In pLbls.Controls
            If object1.Name = "lbl" & iVal.ToString Then
                objLbl = CType(object1, DevExpress.XtraEditors.LabelControl)
                Exit For
            End If
        Next object1
        sCheck = s3GBCode.GenKey(objLbl.Tag, sSysKey)
        If sCheck <> sKey Then bRet = False
        Return bRet
    End Function

    ''' <summary>
    ''' Rereads the keys from the table and replaces any unsaved edits in the editors.
    ''' </summary>
    Private Sub btnReLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReLoad.Click
        GetKeys()
    End Sub

    ''' <summary>
    ''' A company key is not validated beyond being non-empty. GetKeys runs after the write, so the
    ''' version key is decoded again with the new company key. If a step throws, the A row is
    ''' written back to the previous value.
    ''' </summary>
    Private Sub txtCompNameKey_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCompNameKey.ButtonClick
        If Trim(txtCompNameKey.Text) = "" Then Exit Sub
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to update this key? (Ensure the key you enter is a valid key as an invalid one may cause the system to stop functioning.)", "Please Confirm", False, False) = 1 Then
            Try
                UpdateData("agSERIALS", "VALUE", "'" & Replace(txtCompNameKey.Text, "'", "''") & "'", "CODE='A'")
                txtCompName.Text = s3GBCode.Decrypt(txtCompNameKey.Text)
                sCompKey = txtCompNameKey.Text
                GetKeys()
                s3GBCode.cMsgBoxOK("Ok", "They key was updated. Please ensure all users exit the system for the changes to take affect.", "Information", False, False)
            Catch ex As Exception
                If sOldCompKey <> "" Then
                    UpdateData("agSERIALS", "VALUE", "'" & sOldCompKey & "'", "CODE='A'")
                Else
                    UpdateData("agSERIALS", "VALUE", "''", "CODE='A'")
                End If

                s3GBCode.cMsgBoxOK("Ok", "Error updating the key. Please ensure it is a valid key.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub txtCompNameKey_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompNameKey.EditValueChanged

    End Sub

    ''' <summary>
    ''' Needs both keys to be filled in. A random seed is stored encrypted in s3GBDBVARS row 300,
    ''' then the company key, external IP and seed go to the web service, whose reply is stored as
    ''' row 301.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to activate the product at this time?", "Please Confirm", False, False) = 1 Then
            If Trim(txtCompNameKey.Text) <> "" And Trim(txtSysVerKey.Text) <> "" Then
                Dim iSeed As Integer
                Dim myCommand As OleDb.OleDbCommand
                Cursor.Current = Cursors.WaitCursor
                Dim DraviVia As New BELLEROPHON.com.dravivia.www.Service1
                Dim sIP As String = s3GBCode.GetExternalIP("http://whatismyip.com/automation/n09230945.asp")
                iSeed = s3GBCode.GenRandomNum()
                myCommand = New OleDb.OleDbCommand
                myCommand.Connection = myDad.myOleConnection
                Dim sSQL As String = ""
                Dim sKey As String = ""
                sSQL = "SELECT TOP 1 SYSID FROM s3GBDBVARS WHERE iROW=300"
                myCommand.CommandText = sSQL
                ' If the SYSID lookup for row 300 returns 0, a new row is inserted with a SYSID
                ' from GetNewSeed; otherwise the sROW of the existing row 300 is overwritten with
                ' the new seed.
                If s3GBCode.FixNullInt(myCommand.ExecuteScalar) = 0 Then
                    sKey = "0,300," & s3GBCode.GetNewSeed(myDad).ToString & ",'" & s3GBCode.Encrypt(iSeed.ToString) & "'"
                    s3GBCode.InsertData("s3GBDBVARS", "WEEKSTOPULL,iROW,SYSID,sROW", sKey, myDad)
                Else
                    UpdateData("s3GBDBVARS", "sROW", "'" & s3GBCode.Encrypt(iSeed.ToString) & "'", "iROW=300")
                End If
                ' The replies "ILLEGAL" and "ERROR" mean failure; any other reply is taken as the
                ' activation value and saved with its apostrophes doubled.
                Dim sVal As String = DraviVia.CheckKey(txtCompNameKey.Text, sIP, iSeed)
                If sVal = "ILLEGAL" Then
                    s3GBCode.cMsgBoxOK("Ok", "The key provided doesn't appear to be legal. Please contact support.", "Information", False, False)
                Else
                    If sVal <> "ERROR" Then
                        sKey = "0,301," & s3GBCode.GetNewSeed(myDad).ToString & ",'" & Replace(sVal, "'", "''") & "'"
                        s3GBCode.InsertData("s3GBDBVARS", "WEEKSTOPULL,iROW,SYSID,sROW", sKey, myDad)
                        Cursor.Current = Cursors.Default
                        s3GBCode.cMsgBoxOK("Ok", "You have successfully activated the product. Please log out of the system for the changes to take affect.", "Information", False, False)
                        btnActivate.Enabled = False
                    Else
                        Cursor.Current = Cursors.Default
                        s3GBCode.cMsgBoxOK("Ok", "There was an error in verifying your keys. Please contact support.", "Information", False, False)
                    End If
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You must enter 2 valid keys before you can activate.", "Information", False, False)
            End If
        End If
    End Sub

End Class
