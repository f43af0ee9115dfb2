''' <summary>
''' Lets the user edit a rich-text letter and save it into the agHRCORREVENTS table. Toolbar items
''' set the alignment, font family, size, bold and underline of the current selection in txtDoc. On
''' save, the record is either the existing one (blnNew False, keyed by myEventID) or a new one
''' keyed by GetNewSeed. Its description and group are written, then the document goes to a
''' temporary RTF file, is stored in sLETTER through PutFileIntoDB, and the file is deleted, after
''' which myMum refreshes its letter grid. Load reads myDad, myHeader and blnNew, so the caller must
''' set them before showing the form.
''' </summary>
Public Class frmHRLetter
    ''' <summary>
    ''' Supplies both connections the form uses: myOleConnection for the OleDb statements on save
    ''' and myConnection for the ADODB group query on load.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public myEventID As Long
    Public blnNew As Boolean
    ''' <summary>
    ''' One command object is reused for every statement in the save, so its text, connection and
    ''' parameters are reset before each use. OleDb binds "?" markers by position, so stale
    ''' parameters would shift the values.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
    Public myMum As BELLEROPHON.frmHRMaintCorr
    ''' <summary>
    ''' The letter's existing description. It sets the window title and the initial name, and on
    ''' save it is compared with the name field to decide whether sDESC must be rewritten.
    ''' </summary>
    Public myHeader As String
    Public myGroup As String
    Dim myExecString As String

    Private Sub barbuttonCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonCancel.ItemClick
        Me.Close()
    End Sub

    Private Sub barbuttonLeft_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonLeft.ItemClick
        txtDoc.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub barbuttonRight_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonRight.ItemClick
        txtDoc.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub barbuttonCenter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonCenter.ItemClick
        txtDoc.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Applies the chosen family while keeping the selection's size and style, whenever the font
    ''' editor formats its value.
    ''' </summary>
    Private Sub repoFont_FormatEditValue(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ConvertEditValueEventArgs) Handles repoFont.FormatEditValue
        If e.Value Is Nothing = False Then
            txtDoc.SelectionFont = New Font(e.Value.ToString, txtDoc.SelectionFont.Size, txtDoc.SelectionFont.Style, GraphicsUnit.Point)
        End If
    End Sub

    ''' <summary>
    ''' The new style is built from the Bold toggle plus the selection's current underline, so
    ''' toggling bold keeps underline. Any other style, such as italic, is replaced. SelectionFont
    ''' is Nothing when the selection mixes fonts, hence the early exit.
    ''' </summary>
    Private Sub barbuttonBold_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonBold.ItemClick
        If txtDoc.SelectionFont Is Nothing Then Exit Sub
        If barbuttonBold.Down Then
            If txtDoc.SelectionFont.Underline Then
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Else
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Bold, GraphicsUnit.Point)
            End If
        Else
            If txtDoc.SelectionFont.Underline Then
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Underline, GraphicsUnit.Point)
            Else
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Regular, GraphicsUnit.Point)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirror of the bold handler: underline follows the toggle and bold is carried over from the
    ''' selection.
    ''' </summary>
    Private Sub barbuttonUnderline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonUnderline.ItemClick
        If txtDoc.SelectionFont Is Nothing Then Exit Sub
        If barbuttonUnderline.Down Then
            If txtDoc.SelectionFont.Bold Then
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Else
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Underline, GraphicsUnit.Point)
            End If
        Else
            If txtDoc.SelectionFont.Bold Then
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Bold, GraphicsUnit.Point)
            Else
                txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, txtDoc.SelectionFont.Size, FontStyle.Regular, GraphicsUnit.Point)
            End If
        End If
    End Sub

    Private Sub barbuttonSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonSave.ItemClick

        ' Any exception shows one generic message and leaves the form open. Statements that
        ' already ran stay applied, e.g. an inserted row whose letter upload failed.
        Try
            ' A name is required. An empty or null name only shows a prompt, and nothing is
            ' written.
            If FixNull(barEditName.EditValue) <> "" Then
                If blnNew = False Then
                    'CHECK THE GROUP FIRST
                    myExecString = "SELECT SYSHRCORRGROUPS FROM agHRCORRGROUPS WHERE sGROUP=?"
                    myExec.CommandText = myExecString
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("sGROUP", FixNull(barEditGroups.EditValue))
                    myExec.Connection = myDad.myOleConnection
                    Dim GroupID As Object
                    GroupID = myExec.ExecuteScalar
                    myExec.Parameters.Clear()
                    If GroupID IsNot Nothing AndAlso GroupID IsNot DBNull.Value Then
                        myExecString = "UPDATE agHRCORREVENTS SET iGROUP=" & GroupID.ToString _
                            & " WHERE SYSHRCORREVENTS =" & myEventID.ToString
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    End If

                    ' sDESC is rewritten only when the name differs from the one the form opened
                    ' with.
                    If barEditName.EditValue <> myHeader Then
                        myExecString = "UPDATE agHRCORREVENTS SET sDESC=? WHERE SYSHRCORREVENTS=" & myEventID.ToString
                        myExec.CommandText = myExecString
                        myExec.Parameters.Clear()
                        myExec.Parameters.AddWithValue("sDESC", CStr(barEditName.EditValue))
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                        myExec.Parameters.Clear()
                    End If
                    ' The letter passes through a temporary file because PutFileIntoDB takes a
                    ' file path. The file is removed once the upload returns.
                    txtDoc.SaveFile(cnstFILEPATH & "\agLetterTemp123", RichTextBoxStreamType.RichText)
                    PutFileIntoDB("sLETTER", "agHRCORREVENTS", "SYSHRCORREVENTS=" & myEventID.ToString, cnstFILEPATH & "\agLetterTemp123", myDad)
                    IO.File.Delete(cnstFILEPATH & "\agLetterTemp123")
                    cMsgBoxOK("OK", "File Saved Successfully", "Saved", False, False)
                    ' The grid refresh and close happen only after every step succeeded; a failure
                    ' jumps to the Catch instead.
                    myMum.PopLetterGrid()
                    Me.Close()
                Else 'NEW FILE
                    ' A new row gets its key from GetNewSeed and is inserted with only the key and
                    ' description. This gives the later group UPDATE and the letter upload a row
                    ' to match by SYSHRCORREVENTS.
                    Dim myNewSeed As Long
                    myNewSeed = GetNewSeed(myDad)
                    Dim myExecString As String = "INSERT INTO agHRCORREVENTS" _
                    & " (SYSHRCORREVENTS, sDESC)" _
                    & " VALUES (" _
                    & myNewSeed.ToString() & "," _
                    & "?" _
                    & ")"

                    myExec.CommandText = myExecString
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("sDESC", barEditName.EditValue.ToString)
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()

                    ' Parameters were cleared just above, so the group name is the only bound
                    ' value here.
                    myExecString = "SELECT SYSHRCORRGROUPS FROM agHRCORRGROUPS WHERE sGROUP=?"
                    myExec.CommandText = myExecString
                    myExec.Parameters.AddWithValue("sGROUP", FixNull(barEditGroups.EditValue))
                    myExec.Connection = myDad.myOleConnection
                    Dim GroupID As Object
                    GroupID = myExec.ExecuteScalar
                    myExec.Parameters.Clear()
                    If GroupID IsNot Nothing AndAlso GroupID IsNot DBNull.Value Then
                        myExecString = "UPDATE agHRCORREVENTS SET iGROUP=" & GroupID.ToString _
                            & " WHERE SYSHRCORREVENTS =" & myNewSeed.ToString
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    End If
                    txtDoc.SaveFile(cnstFILEPATH & "\agLetterTemp123", RichTextBoxStreamType.RichText)
                    PutFileIntoDB("sLETTER", "agHRCORREVENTS", "SYSHRCORREVENTS=" & myNewSeed.ToString, cnstFILEPATH & "\agLetterTemp123", myDad)
                    IO.File.Delete(cnstFILEPATH & "\agLetterTemp123")
                    cMsgBoxOK("OK", "File Saved Successfully", "Saved", False, False)
                    myMum.PopLetterGrid()
                    Me.Close()
                End If
            Else 'NO NAME
                cMsgBoxOK("OK", "Please Enter A Name For The Document", "Error", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Saving File", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the group dropdown from agHRCORRGROUPS through ADODB, then sets the editor defaults
    ''' and the title.
    ''' </summary>
    Private Sub frmHRLetter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        repoGroups.Items.Clear()
        Dim myTemp As String = "SELECT SYSHRCORRGROUPS, sGROUP FROM agHRCORRGROUPS"
        Dim tmpRec As New ADODB.Recordset
        tmpRec.Open(myTemp, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' Checking RecordCount first avoids MoveFirst on an empty recordset. The keyset cursor
        ' reports a real count.
        If tmpRec.RecordCount > 0 Then
            tmpRec.MoveFirst()

            Do While tmpRec.EOF = False
                repoGroups.Items.Add(tmpRec.Fields("sGROUP").Value)
                tmpRec.MoveNext()
            Loop
        End If
        tmpRec.Close()

        ' The toolbar shows 12 pt Times New Roman, but the line at the end of Load applies only
        ' the size, keeping the box's own family.
        bareditSize.EditValue = 12
        bareditFont.EditValue = "Times New Roman"

        ' The title changes only when a header was passed, and the name field is prefilled only
        ' when editing.
        If Not myHeader Is Nothing Then
            Me.Text = myHeader
        End If
        If blnNew = False Then
            barEditName.EditValue = myHeader
        End If
        txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, 12, FontStyle.Regular, GraphicsUnit.Point)

    End Sub

    Private Sub bareditSize_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bareditSize.EditValueChanged
        ' IsNumeric also accepts text such as "14", which CSng turns into 14.0 for the new size.
        If TypeOf (bareditSize.EditValue) Is Int32 OrElse IsNumeric(bareditSize.EditValue) Then
            ' The family comes from the selection, so a size change keeps the selection's
            ' family.
            txtDoc.SelectionFont = New Font(txtDoc.SelectionFont.FontFamily, CSng(bareditSize.EditValue), txtDoc.SelectionFont.Style, GraphicsUnit.Point)
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help title. The late-bound read throws for senders
    ''' without Text, and both that case and empty text fall back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myName As String
        Try
            myName = sender.text
        Catch ex As Exception
            myName = "Help"
        End Try
        If myName = "" Then myName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myName, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, attaching DoHelp to MouseHover on every nested control
    ''' before its parent.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim mycntrl As Control
        For Each mycntrl In ParentCont.Controls
            If mycntrl.Controls.Count > 0 Then
                ItterateControls(mycntrl)
            End If
            Try
                AddHandler mycntrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try

        Next
    End Sub

    ''' <summary>
    ''' A second Load handler, so the hover help is wired alongside the data loading in
    ''' frmHRLetter_Load.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
