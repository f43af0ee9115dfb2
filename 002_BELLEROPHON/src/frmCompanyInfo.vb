' Reads the first company row from AGCOMPANYINFORMATION into the edit controls and writes edits
' back with a parameterised UPDATE or INSERT, chosen by the action field that loading sets.
' loadCompanyInfo must run before the save button is used, because it sets both compID and action;
' after an add it runs again so the form switches to update mode. The logo lives in the
' ICOMPANYLOGO column and moves between file and row through PutFileIntoDB and GetFileFromDB.
' loadTabs embeds the invoice and period admin forms in the second and third tab pages, and on
' load every child control gets a hover handler that opens help.
Imports ADODB
Imports System.Data.OleDb

Public Class frmCompanyInfo
    Public myDad As frmBellerophon
    Public myMum As mySysMenu
    Private logo As Image
    ''' <summary>
    ''' Stays "" until loadCompanyInfo sets "update" or "add"; with "" the save click builds no SQL
    ''' and writes nothing.
    ''' </summary>
    Private action As String = ""
    ''' <summary>
    ''' Key of the loaded row, 0 before loading; the add path replaces it with a GetNewSeed value
    ''' before inserting.
    ''' </summary>
    Private compID As Integer = 0
    Private myDialog As New OpenFileDialog

    Public Sub loadCompanyInfo()
        XtraTabPage1.Text = "Company Info"
        XtraTabPage2.Text = "Invoice Admin"

        Dim myRecordset As New Recordset
        myRecordset.ActiveConnection = myDad.myConnection
        myRecordset.Open("SELECT * FROM AGCOMPANYINFORMATION")
        ' Only the first row is read, and fields are taken by ordinal, so the column order of the
        ' table matters; ordinal 4 is skipped and feeds no control.
        If Not myRecordset.EOF Then
            myRecordset.MoveFirst()
            compID = FixNullInt(myRecordset.Fields(0).Value)
            TextEdit1.Text = FixNull(myRecordset.Fields(1).Value)
            MemoEdit1.Text = FixNull(myRecordset.Fields(2).Value)
            TextEdit2.Text = FixNull(myRecordset.Fields(3).Value)
            TextEdit3.Text = FixNull(myRecordset.Fields(5).Value)
            TextEdit4.Text = FixNull(myRecordset.Fields(6).Value)
            TextEdit5.Text = FixNull(myRecordset.Fields(7).Value)
            TextEdit6.Text = FixNull(myRecordset.Fields(8).Value)
            TextEdit7.Text = FixNull(myRecordset.Fields(9).Value)
            TextEdit8.Text = FixNull(myRecordset.Fields(10).Value)
            action = "update"
            SimpleButton1.Text = "Update Info"
            ' The logo is fetched only when the column is not null, saved as logo.jpg under
            ' cnstFILEPATH, replacing any earlier copy, and then shown from that path.
            If Not myRecordset.Fields("ICOMPANYLOGO").Value Is DBNull.Value Then
                GetFileFromDB("ICOMPANYLOGO", "AGCOMPANYINFORMATION", "SYSCOMPANYID = " & myRecordset.Fields(0).Value, cnstFILEPATH & "\logo.jpg", myDad)
                PictureBox1.ImageLocation = cnstFILEPATH & "\logo.jpg"
                PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                logo = PictureBox1.Image
                PictureBox1.Visible = True
            End If
            SimpleButton2.Enabled = True
            SimpleButton3.Enabled = True
        Else
            TextEdit1.Text = ""
            MemoEdit1.Text = ""
            TextEdit2.Text = ""
            TextEdit3.Text = ""
            TextEdit4.Text = ""
            TextEdit5.Text = ""
            TextEdit6.Text = ""
            TextEdit7.Text = ""
            TextEdit8.Text = ""
            action = "add"
            SimpleButton1.Text = "Add Company"
            SimpleButton2.Enabled = False
            SimpleButton3.Enabled = False
        End If
        myRecordset.Close()
        Me.TextEdit1.Focus()
    End Sub

    Public Sub loadTabs()
        Dim myFrmInvoiceAdmin As New frmInvoiceAdmin
        Dim myPage As New DevExpress.XtraTab.XtraTabPage
        ' Assigning XtraTabPage2 discards the new page, so the text and image index are set on the
        ' existing tab page.
        myPage = XtraTabPage2
        myPage.Text = "Invoice Admin"
        myPage.ImageIndex = 8

        myFrmInvoiceAdmin.myDad = myDad
        myFrmInvoiceAdmin.TopLevel = False
        myFrmInvoiceAdmin.Dock = DockStyle.Fill
        myFrmInvoiceAdmin.Visible = True
        myFrmInvoiceAdmin.popControls()
        myFrmInvoiceAdmin.splitPage()
        ' Clearing first keeps repeated calls from stacking a second embedded form on the page.
        XtraTabPage2.Controls.Clear()
        XtraTabPage2.Controls.Add(myFrmInvoiceAdmin)

        Dim myFrmPeriodAdmin As New frmPeriodAdmin
        myFrmPeriodAdmin.myDad = myDad
        myFrmPeriodAdmin.TopLevel = False
        myFrmPeriodAdmin.Dock = DockStyle.Fill
        myFrmPeriodAdmin.Visible = True
        myFrmPeriodAdmin.popCombos()
        XtraTabPage3.Controls.Clear()
        XtraTabPage3.Text = "Period Admin"
        XtraTabPage3.Controls.Add(myFrmPeriodAdmin)

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim myCMD As New OleDbCommand
        Dim SQLStr As String
        myCMD.Connection = myDad.myOleConnection
        ' OleDb binds ? markers by position, not by parameter name, so parameters must follow
        ' placeholder order: for UPDATE the nine fields then the key, for INSERT the key first
        ' then the nine fields.
        If action = "update" Then
            SQLStr = "UPDATE AGCOMPANYINFORMATION SET SCOMPANYNAME = ?, SCOMPANYADDRESS = ?, "
            SQLStr = SQLStr & "SCOMPANYPOSTCODE = ?, IVATCODE = ?, ITELNUMBER = ?, "
            SQLStr = SQLStr & "IFAXNUMBER = ?, SEMAIL = ?, SURL = ?, "
            SQLStr = SQLStr & "ICOMPANYNUMBER = ? WHERE "
            SQLStr = SQLStr & "SYSCOMPANYID = ?"
            myCMD.CommandText = SQLStr
            AddCompanyFieldParameters(myCMD)
            myCMD.Parameters.AddWithValue("@SYSCOMPANYID", compID)
        ElseIf action = "add" Then
            ' compID takes the new key even if the insert below fails.
            compID = GetNewSeed(myDad)
            SQLStr = "INSERT INTO AGCOMPANYINFORMATION (SYSCOMPANYID, SCOMPANYNAME, SCOMPANYADDRESS, SCOMPANYPOSTCODE, IVATCODE, ITELNUMBER, IFAXNUMBER, SEMAIL, SURL, ICOMPANYNUMBER) VALUES "
            SQLStr = SQLStr & "(?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            myCMD.CommandText = SQLStr
            myCMD.Parameters.AddWithValue("@SYSCOMPANYID", compID)
            AddCompanyFieldParameters(myCMD)
        Else
            SQLStr = ""
        End If
        If SQLStr <> "" Then
            Try
                ' ExecuteScalar runs the statement and its return value is discarded; a failure
                ' only shows a message and leaves action unchanged.
                myCMD.ExecuteScalar()
            Catch myError As System.Exception
                cMsgBoxOK("OK", "Error writing to AGCOMPANYINFORMATION", "Error", True, True)
            End Try
        End If
        ' Worked case: empty table, save in "add" mode, the insert succeeds, and the reload finds
        ' the row, so action becomes "update", the button reads "Update Info" and the logo buttons
        ' are enabled. If the insert failed, the reload finds no row and the form stays in add
        ' mode.
        If action = "add" Then
            loadCompanyInfo()
        End If
    End Sub

    ''' <summary>
    ''' The order matches the SET list and the INSERT column list after SYSCOMPANYID; changing one
    ''' means changing all three.
    ''' </summary>
    Private Sub AddCompanyFieldParameters(ByVal myCMD As OleDbCommand)
        myCMD.Parameters.AddWithValue("@SCOMPANYNAME", TextEdit1.Text)
        myCMD.Parameters.AddWithValue("@SCOMPANYADDRESS", MemoEdit1.Text)
        myCMD.Parameters.AddWithValue("@SCOMPANYPOSTCODE", TextEdit2.Text)
        myCMD.Parameters.AddWithValue("@IVATCODE", TextEdit3.Text)
        myCMD.Parameters.AddWithValue("@ITELNUMBER", TextEdit4.Text)
        myCMD.Parameters.AddWithValue("@IFAXNUMBER", TextEdit5.Text)
        myCMD.Parameters.AddWithValue("@SEMAIL", TextEdit6.Text)
        myCMD.Parameters.AddWithValue("@SURL", TextEdit7.Text)
        myCMD.Parameters.AddWithValue("@ICOMPANYNUMBER", TextEdit8.Text)
    End Sub

    ''' <summary>
    ''' Keeps the hyperlink control showing the URL as it is typed.
    ''' </summary>
    Private Sub TextEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit7.EditValueChanged
        HyperLinkEdit1.Text = TextEdit7.Text
    End Sub

    ''' <summary>
    ''' Each step has its own Try, so an exception in the first (for example myMum never assigned)
    ''' does not skip removing the user screen entry.
    ''' </summary>
    Private Sub frmCompanyInfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bIMaint = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        changePicture()
    End Sub

    ''' <summary>
    ''' Writes the chosen file into the row, then passes that same file path to GetFileFromDB in the
    ''' argument position where loadCompanyInfo passes logo.jpg, and displays the image from that
    ''' path.
    ''' </summary>
    Public Sub changePicture()
        myDialog.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        myDialog.Title = "Select the Image to Add"
        myDialog.InitialDirectory = cnstFILEPATH
        ' Cancel or an empty file name leaves both the row and the picture unchanged.
        If myDialog.ShowDialog() = DialogResult.OK AndAlso myDialog.FileName <> "" Then
            PutFileIntoDB("ICOMPANYLOGO", "AGCOMPANYINFORMATION", "SYSCOMPANYID = " & compID, myDialog.FileName, myDad)
            GetFileFromDB("ICOMPANYLOGO", "AGCOMPANYINFORMATION", "SYSCOMPANYID = " & compID, myDialog.FileName, myDad)
            PictureBox1.ImageLocation = myDialog.FileName
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            logo = PictureBox1.Image
            PictureBox1.Visible = True
        End If


    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        changePicture()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' The removal runs only when cMsgBox returns 1.
        If cMsgBox("Yes", "No", "Please confirm that you want to remove the company logo?", "Confirmation Required", False, False) = 1 Then
            Dim myCMD As New OleDbCommand
            Dim SQLStr As String
            myCMD.Connection = myDad.myOleConnection
            ' compID is an Integer, so the concatenated filter contains only digits.
            SQLStr = "UPDATE AGCOMPANYINFORMATION SET ICOMPANYLOGO = NULL WHERE SYSCOMPANYID = " & compID
            myCMD.CommandText = SQLStr
            Try
                myCMD.ExecuteScalar()
                ' The picture is cleared only after the update succeeds, so a failed update leaves
                ' the logo showing.
                PictureBox1.Image = Nothing
            Catch myError As System.Exception
                cMsgBoxOK("OK", "Error removing company logo.", "Error", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help topic, read late-bound through Object; if
    ''' reading it throws or it is empty, the topic falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ExtraInfo As String
        Try
            ExtraInfo = sender.text
        Catch ex As Exception
            ExtraInfo = "Help"
        End Try
        If ExtraInfo = "" Then
            ExtraInfo = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, ExtraInfo, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so every descendant gets the hover handler, but the root passed in
    ''' does not. Each call adds another handler, so calling it twice would open help twice per
    ''' hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control
        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch myError As System.Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once per load, after the designer has created every control, so the whole control tree
    ''' gets the hover handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit1.EditValueChanged

    End Sub

    Private Sub LabelControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl2.Click

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub LabelControl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl4.Click

    End Sub
End Class
