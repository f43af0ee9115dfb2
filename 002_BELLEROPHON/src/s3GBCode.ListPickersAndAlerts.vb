' Shared UI and data helpers: picker dialogs, ListView sorting, combo box type-ahead, a custom
' message box, user alerts and messages, and image loading. The two pickers copy a ListView's
' columns and cloned rows into a modal frmPicker and read the chosen cell after it closes. Data
' helpers take the frmBellerophon instance and use its myConnection (ADODB) or myOleConnection
' (OleDb). GetUserForAlert finds the users subscribed to an alert code and calls SystemALERT once
' for each. The image helpers write a binary field to a file in cnstFILEPATH and read it back.
Option Strict Off
Option Explicit On

Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb

Partial Module s3GBCode

    ''' <summary>
    ''' Fills a modal picker with copies of myLview's columns and rows and returns the text in
    ''' column myReturnCol of the chosen row, or "" when no row is selected.
    ''' </summary>
    Public Function DbPickerListView(ByVal sTitle As String, ByVal myLview As System.Windows.Forms.ListView, ByVal myReturnCol As Short) As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frmLget As New frmPicker
        DbPickerListView = ""
        Dim i As Short
        Dim pg As System.Windows.Forms.ListViewItem

        Try
            With frmLget.lvPicker
                .GridLines = True
                .MultiSelect = False
                .FullRowSelect = True
                .CheckBoxes = False
                .View = View.Details
            End With
            frmLget.S3WinTop1.lTitle = sTitle
            i = 0
            ' Each column keeps the source's header text, width and alignment, so the picker looks
            ' like the list it came from.
            For i = 0 To myLview.Columns.Count - 1
                frmLget.lvPicker.Columns.Add(myLview.Columns(i).Text, myLview.Columns(i).Width, myLview.Columns(i).TextAlign)
            Next i

            For i = 0 To myLview.Items.Count - 1
                ' Items are cloned because a ListViewItem can belong to only one ListView at a
                ' time, and the source list must keep its own items.
                pg = myLview.Items(i).Clone
                frmLget.lvPicker.Items.Add(pg)
            Next i
            ' Selects the first row in advance. With an empty list, Items(0) throws and the error
            ' is ignored, so the picker opens with nothing selected.
            Try
                frmLget.lvPicker.Select()
                frmLget.lvPicker.Items(0).Selected = True
            Catch ex As Exception

            End Try

            frmLget.ShowInTaskbar = False

            ' ShowDialog blocks until the picker closes. The selection is still readable
            ' afterwards because the form is disposed only after it has been read.
            frmLget.ShowDialog()
        Catch ex As Exception
            ' This resets the cursor only when an error occurs. The normal path resets it at the
            ' end.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
        If frmLget.lvPicker.SelectedItems.Count > 0 Then
            DbPickerListView = frmLget.lvPicker.SelectedItems(0).SubItems(myReturnCol).Text
        End If
        frmLget.Dispose()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' Works like DbPickerListView, except that no row is selected in advance. The chosen row's
    ''' myReturnCol text also goes to s3GoLiveDates.myDate, and its column 1 text goes to
    ''' s3GoLiveDates.myID through CLng, so column 1 must hold numeric text.
    ''' </summary>
    Public Function DbPickerListViewStruct(ByVal sTitle As String, ByVal myLview As System.Windows.Forms.ListView, ByVal myReturnCol As Short) As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frmLget As New frmPicker
        DbPickerListViewStruct = ""
        Dim i As Short
        Dim pg As System.Windows.Forms.ListViewItem

        Try
            With frmLget.lvPicker
                .GridLines = True
                .MultiSelect = False
                .FullRowSelect = True
                .CheckBoxes = False
                .View = View.Details
            End With
            frmLget.S3WinTop1.lTitle = sTitle
            i = 0
            For i = 0 To myLview.Columns.Count - 1
                frmLget.lvPicker.Columns.Add(myLview.Columns(i).Text, myLview.Columns(i).Width, myLview.Columns(i).TextAlign)
            Next i

            For i = 0 To myLview.Items.Count - 1
                pg = myLview.Items(i).Clone
                frmLget.lvPicker.Items.Add(pg)
            Next i

            frmLget.ShowInTaskbar = False

            frmLget.ShowDialog()
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
        If frmLget.lvPicker.SelectedItems.Count > 0 Then
            s3GoLiveDates.myDate = frmLget.lvPicker.SelectedItems(0).SubItems(myReturnCol).Text
            s3GoLiveDates.myID = CLng(frmLget.lvPicker.SelectedItems(0).SubItems(1).Text)
            DbPickerListViewStruct = frmLget.lvPicker.SelectedItems(0).SubItems(myReturnCol).Text
        End If
        frmLget.Dispose()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' Insertion sort into a scratch ListView. Each row goes before the first row whose text is at
    ''' least as long and whose Val is at least as large. Otherwise the cursor moves on, and the row
    ''' is appended at the end. Example with "9", "10", "2": "10" is longer than "9", so it is
    ''' appended, giving [9, 10]; "2" fits before "9", giving [2, 9, 10].
    ''' </summary>
    Public Sub SortMyListInt(ByRef MyList As ListView, ByVal MyCol As Integer)
        Dim pgImenu As New ListView
        Dim pi As Integer
        Dim pc As Integer
        Dim ps As Boolean

        For pi = 0 To MyList.Items.Count - 1
            If pgImenu.Items.Count < 1 Then
                pgImenu.Items.Insert(0, MyList.Items(pi).Clone)
            Else
                ps = True
                pc = 0
                While ps
                    If MyList.Items(pi).SubItems(MyCol).Text.Length <= pgImenu.Items(pc).SubItems(MyCol).Text.Length Then
                        If Val(MyList.Items(pi).SubItems(MyCol).Text) <= Val(pgImenu.Items(pc).SubItems(MyCol).Text) Then
                            ps = False
                            pgImenu.Items.Insert(pc, MyList.Items(pi).Clone)

                            ' After each insertion, the scratch list is passed back through this
                            ' sort, which rebuilds it in place before the next source row is
                            ' placed.
                            SortMyListInt(pgImenu, MyCol)
                        Else
                            pc += 1
                            If pc > pgImenu.Items.Count - 1 Then
                                ps = False
                                pgImenu.Items.Add(MyList.Items(pi).Clone)
                            End If
                        End If
                    Else
                        pc += 1
                        If pc > pgImenu.Items.Count - 1 Then
                            ps = False
                            pgImenu.Items.Add(MyList.Items(pi).Clone)
                        End If

                    End If
                End While
            End If
        Next pi
        ' The scratch list owns its items, so clones are added back to MyList after it is cleared.
        MyList.Items.Clear()
        For pi = 0 To pgImenu.Items.Count - 1
            MyList.Items.Add(pgImenu.Items(pi).Clone)
        Next pi
    End Sub

    ''' <summary>
    ''' Uses the same length-then-Val insertion as SortMyListInt and calls SortMyListInt to re-sort
    ''' after each insertion.
    ''' </summary>
    Public Sub SortMyList(ByRef MyList As ListView, ByVal MyCol As Integer)
        Dim pgImenu As New ListView
        Dim pi As Integer
        Dim pc As Integer
        Dim ps As Boolean

        For pi = 0 To MyList.Items.Count - 1
            If pgImenu.Items.Count < 1 Then
                pgImenu.Items.Insert(0, MyList.Items(pi).Clone)
            Else
                ps = True
                pc = 0
                While ps
                    If MyList.Items(pi).SubItems(MyCol).Text.Length <= pgImenu.Items(pc).SubItems(MyCol).Text.Length Then
                        If Val(MyList.Items(pi).SubItems(MyCol).Text) <= Val(pgImenu.Items(pc).SubItems(MyCol).Text) Then
                            ps = False
                            pgImenu.Items.Insert(pc, MyList.Items(pi).Clone)

                            SortMyListInt(pgImenu, MyCol)
                        Else
                            pc += 1
                            If pc > pgImenu.Items.Count - 1 Then
                                ps = False
                                pgImenu.Items.Add(MyList.Items(pi).Clone)
                            End If
                        End If
                    Else
                        pc += 1
                        If pc > pgImenu.Items.Count - 1 Then
                            ps = False
                            pgImenu.Items.Add(MyList.Items(pi).Clone)
                        End If

                    End If
                End While
            End If
        Next pi
        MyList.Items.Clear()
        For pi = 0 To pgImenu.Items.Count - 1
            MyList.Items.Add(pgImenu.Items(pi).Clone)
        Next pi
    End Sub
    ''' <summary>
    ''' Concatenates the table, fields and criteria exactly as given, so any quoting inside
    ''' myCriteria is up to the caller. On success it returns the open Recordset, which the caller
    ''' must close. On failure it returns the Exception object itself, so callers have to check the
    ''' type of the result.
    ''' </summary>
    Public Function SelectDataA(ByVal myTable As String, ByVal myFields As String, ByVal myCriteria As String, ByRef mydad As frmBellerophon) As Object
        Dim objRs As New ADODB.Recordset
        Dim mySQL As String
        mySQL = "SELECT " & myFields & " FROM " & myTable & " WHERE " & myCriteria
        Try
            objRs.Open(mySQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
            SelectDataA = objRs

        Catch ex As Exception
            SelectDataA = ex
        End Try
    End Function

    ''' <summary>
    ''' Type-ahead for a combo box. It selects the first item whose text starts with the typed text
    ''' and highlights the part after what was typed.
    ''' </summary>
    Public Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Not cbo.Text = "" Then
            ' Backspace takes one character off the text, and the shortened text is then searched
            ' again below.
            If e.KeyCode = Keys.Back Then
                cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
            End If
            ' Navigation keys leave the text and selection alone.
            If e.KeyCode = Keys.Left Or _
                e.KeyCode = Keys.Right Or _
                e.KeyCode = Keys.Up Or _
                e.KeyCode = Keys.Down Or _
                e.KeyCode = Keys.PageUp Or _
                e.KeyCode = Keys.PageDown Or _
                e.KeyCode = Keys.Home Or _
                e.KeyCode = Keys.End Then Exit Sub
            Dim blnFound As Boolean
            ' On no match, the last character is dropped and the search runs again. Example: with
            ' the item "Apple", the text "Apx" fails, becomes "Ap", then matches "Apple", with the
            ' caret placed after "Ap".
            Do
                Dim strFind As String = cbo.Text
                Dim intIndx As Integer = cbo.FindString(strFind)
                If intIndx > -1 Then

                    Dim found As String = cbo.Items(intIndx).ToString
                    cbo.SelectedIndex = intIndx
                    cbo.SelectionStart = strFind.Length
                    cbo.SelectionLength = found.Length
                    blnFound = True
                Else
                    ' With one character or none left and still no match, the first item, if there
                    ' is one, is chosen and its whole text is selected, which ends the loop.
                    If strFind.Length = 1 Or strFind.Length = 0 Then
                        If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
                        cbo.SelectionStart = 0
                        cbo.SelectionLength = Len(cbo.Text)
                        blnFound = True
                    Else
                        cbo.SelectionStart = strFind.Length - 1
                        cbo.SelectionLength = strFind.Length - 1
                        cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
                    End If
                End If
            Loop Until blnFound = True
        End If
    End Sub


    ''' <summary>
    ''' Shows the one-button frmMsgBoxOKNew modally, with the title, prompt and button caption
    ''' passed through StringTrans. It returns the form's ReturnValue. bError shows the pError
    ''' indicator.
    ''' </summary>
    Public Function cMsgBoxOK(ByVal vaButton1 As String, ByVal sPrompt As String, ByVal sTitle As String, Optional ByVal bError As Boolean = False, Optional ByVal bOkOnly As Boolean = False) As Long
        Dim frmMsg As New frmMsgBoxOKNew

        frmMsg.Title = StringTrans(sTitle)
        frmMsg.Prompt = StringTrans(sPrompt)
        frmMsg.aButton1 = StringTrans(vaButton1)
        If bError = True Then frmMsg.pError.Visible = True
        frmMsg.ShowDialog()
        cMsgBoxOK = frmMsg.ReturnValue

    End Function

    ' Version 1.2
    'Name of Modification: the new parameter @MyMain is added to all functions,
    'Justification For Change:to support many databases and tracking the logged user.
    'Change Description: all functions must use @MyMain.myConnection as DB connection. 
    Private Sub SystemMessage(ByRef myMain As frmBellerophon, ByVal SentTo As Long, ByVal myMessage As String)
        ' A single command object serves both inserts. The MESSAGE parameter is added once and
        ' reused by the second statement, so both tables get the same text, date and time.
        Dim cmdCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim lMessageKey As Long
        Dim lUserSentID As Long
        Dim dNow As String

        ' The date part of this format is literal text, so only the time comes from Now. The real
        ' date is stored separately in s3Date.
        dNow = Format(Now, "01/01/1901 HH:mm:ss")
        Dim s3Date As String = Format(Now, "MM/dd/yyyy")
        ' Each insert takes its own GetNewSeed value for SYSID.
        strSQL = "INSERT INTO s3USERMESSAGES (SYSID,USERSENTID,SENTTO,MESSAGE,mDate,mTime) VALUES (" & GetNewSeed(myMain).ToString & "," & Str(myMain.UserId) & "," & SentTo.ToString & ",?,'" & s3Date & "','" & dNow & "') "
        cmdCommand.Parameters.AddWithValue("MESSAGE", If(myMessage, ""))
        Try
            cmdCommand.CommandText = strSQL
            cmdCommand.Connection = myMain.myOleConnection
            cmdCommand.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBox("Ok", _
                "Cancel", _
                "Error updating Message movement" & vbCrLf & _
                "Please contact support, quote error M001", _
                "Sigma 3 Management System - Message Module", _
                False, _
              False)
        End Try


        ' Copies the same message to s3BACKMESSAGES. This runs even if the first insert failed,
        ' and its own errors are ignored.
        strSQL = "INSERT INTO s3BACKMESSAGES (SYSID,USERSENTID,SENTTO,MESSAGE,mDATE,mTime) VALUES (" & GetNewSeed(myMain).ToString & "," & Str(myMain.UserId) & "," & SentTo.ToString & ",?,'" & s3Date & "','" & dNow & "') "
        Try
            cmdCommand.CommandText = strSQL
            cmdCommand.Connection = myMain.myOleConnection
            cmdCommand.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub


    Public Sub GetUserForAlert(ByVal sAlertCode As String, ByRef myMain As frmBellerophon, ByVal Message As String)
        Dim oItem As ListViewItem
        Dim mySQL As String
        Dim myRec As New ADODB.Recordset
        Dim iCount As Integer = 0

        ' The join finds every user whose alert subscription points at the system alert with this
        ' code.
        mySQL = "SELECT  s3USERALERTS.sUSERID FROM s3USERALERTS INNER JOIN s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE s3SYSTEMALERTS.sALERTCODE = '" & Replace(sAlertCode, "'", "''") & "'"
        Try
            myRec.Open(mySQL, myMain.myConnection)
            While Not myRec.EOF
                ' SystemALERT handles its own errors, so one failed insert shows a message and the
                ' loop goes on. A failure in this query or in CLng ends the loop silently, and
                ' users already reached keep their alert.
                SystemALERT(myMain, CLng(myRec.Fields("sUSERID").Value.ToString), Message)
                myRec.MoveNext()
            End While
            myRec.Close()

        Catch ex As Exception

        End Try
    End Sub

    Public Function GetStaffNameFromID(ByVal myUserID As String, ByRef myMain As frmBellerophon) As String
        Dim mySQL As String
        Dim myRec As New ADODB.Recordset
        Dim iCount As Integer = 0
        GetStaffNameFromID = ""
        ' Val turns the id into numeric text, so a non-numeric id looks up user 0 and an empty
        ' string can't break the SQL.
        mySQL = "SELECT TOP 1 FORENAME,SURNAME FROM s3STAFF WHERE USERid=" & Val(myUserID).ToString
        Try
            myRec.Open(mySQL, myMain.myConnection)
            While Not myRec.EOF
                ' Joins forename and surname with a space. If no row is found or an error occurs,
                ' the result stays "".
                GetStaffNameFromID = FixNull((myRec.Fields("FORENAME").Value)) & " " & FixNull((myRec.Fields("SURNAME").Value))

                myRec.MoveNext()
            End While
            myRec.Close()
        Catch ex As Exception

        End Try
    End Function
    Public Function GetCONST(ByRef myMain As frmBellerophon, ByVal fCONST As String) As Long
        ' -1 survives only if the query or the conversion throws. A missing row makes
        ' ExecuteScalar return Nothing, and CInt turns that into 0.
        GetCONST = -1
        Dim cmdCommand As New OleDb.OleDbCommand

        Dim mysql As String
        mysql = "SELECT iVAL from s3ZCONST where [NAME]=?"
        Try
            cmdCommand.Connection = myMain.myOleConnection
            cmdCommand.CommandText = mysql
            cmdCommand.Parameters.AddWithValue("NAME", If(fCONST, ""))
            GetCONST = CInt(cmdCommand.ExecuteScalar())

        Catch ex As Exception

        End Try
    End Function
    ' Version 1.2
    'Name of Modification: the new parameter @MyMain is added to all functions,
    'Justification For Change:to support many databases and tracking the logged user.
    'Change Description: all functions must use @MyMain.myConnection as DB connection.
    Public Sub SystemALERT(ByRef myMain As frmBellerophon, ByVal SentTo As Long, ByVal myMessage As String)
        Dim cmdCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim lMessageKey As Long
        Dim lUserSentID As Long
        Dim dNow As String

        ' The same fixed date-part time string as in SystemMessage, with the real date held in
        ' s3Date.
        dNow = Format(Now, "01/01/1901 HH:mm:ss")
        Dim s3Date As String = Format(Now, "MM/dd/yyyy")
        ' Unlike SystemMessage, the sender is SystemID(myMain), not the logged-in user, and the
        ' text goes in through CheckString instead of a parameter. Only s3USERMESSAGES is written.
        strSQL = "INSERT INTO s3USERMESSAGES (SYSID,USERSENTID,SENTTO,MESSAGE,mDate,mTime) VALUES (" & GetNewSeed(myMain).ToString & "," & SystemID(myMain).ToString & "," & SentTo.ToString & ",'" & _
        CheckString(myMessage) & "','" & s3Date & "','" & dNow & "') "
        Try
            cmdCommand.CommandText = strSQL
            cmdCommand.Connection = myMain.myOleConnection
            cmdCommand.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBoxOK("Ok", _
                "Error updating Alert movement" & vbCrLf & _
                            "Please contact support, quote error A001", _
                        "Message Module", _
                        False, _
                       False)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the logged-in user's staff photo through the temporary file newtemp.jpg. It returns
    ''' Nothing when the user has no image row.
    ''' </summary>
    Public Function GetUserPic(ByRef myMain As frmBellerophon) As Image
        'Carregar imagem
        Dim mySQL As String
        Dim myRec As New ADODB.Recordset
        Dim myStr As New ADODB.Stream
        Dim fsRead As FileStream
        Dim uImage As Image = Nothing

        mySQL = "SELECT a.*,b.* FROM s3STAFF a INNER JOIN s3STAFFIMAGES b ON a.SYSID=b.STAFFID where a.USERID=" & Str(myMain.UserId) & ";"
        myRec.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRec.RecordCount > 0 Then
            With myStr
                .Type = ADODB.StreamTypeEnum.adTypeBinary
                .Open()
                .Write(myRec.Fields("IMAGE"))
                ' Overwriting lets every call reuse the same temporary file name.
                .SaveToFile(cnstFILEPATH & "newtemp.jpg", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                .Close()
            End With
            myStr = Nothing
            fsRead = New FileStream(cnstFILEPATH & "newtemp.jpg", FileMode.Open, FileAccess.Read)
            ' The image is copied into a new Bitmap because an image from FromStream depends on
            ' its stream. This lets the file stream be closed and the returned picture still be
            ' used.
            Using myTmpImage As Image = Image.FromStream(fsRead)
                uImage = New Bitmap(myTmpImage)
            End Using
            fsRead.Close()
        End If
        myRec.Close()
        Return uImage
    End Function
    ''' <summary>
    ''' Works like GetUserPic, but for the given UserID instead of the logged-in user.
    ''' </summary>
    Public Function GetUserPic2(ByRef myMain As frmBellerophon, ByVal UserID As Long) As Image
        'Carregar imagem
        Dim mySQL As String
        Dim myRec As New ADODB.Recordset
        Dim myStr As New ADODB.Stream
        Dim fsRead As FileStream
        Dim uImage As Image = Nothing

        mySQL = "SELECT a.*,b.* FROM s3STAFF a INNER JOIN s3STAFFIMAGES b ON a.SYSID=b.STAFFID where a.USERID=" & UserID.ToString & ";"
        myRec.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRec.RecordCount > 0 Then
            With myStr
                .Type = ADODB.StreamTypeEnum.adTypeBinary
                .Open()
                .Write(myRec.Fields("IMAGE"))
                .SaveToFile(cnstFILEPATH & "newtemp.jpg", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                .Close()
            End With
            myStr = Nothing
            fsRead = New FileStream(cnstFILEPATH & "newtemp.jpg", FileMode.Open, FileAccess.Read)
            Using myTmpImage As Image = Image.FromStream(fsRead)
                uImage = New Bitmap(myTmpImage)
            End Using
            fsRead.Close()
        End If
        myRec.Close()
        Return uImage
    End Function
    ''' <summary>
    ''' Returns the raw sSIGNATURE bytes for an order, or Nothing when there is no row or an error
    ''' occurs. The query takes sORDER through Val, while the file name uses it as given.
    ''' </summary>
    Public Function GetSignaturePic(ByRef myMain As frmBellerophon, ByVal sORDER As String) As Byte()

        'Carregar imagem
        Dim mySQL As String
        Dim myRec As New ADODB.Recordset
        Dim myStr As New ADODB.Stream
        Dim fsRead As FileStream
        Dim uImage() As Byte = Nothing
        Dim sFileSIG As String
        Dim lLongfile As Integer

        Try
            mySQL = "SELECT sSIGNATURE FROM s3ORDERINFO where sORDERID=" & Val(sORDER).ToString
            myRec.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If myRec.RecordCount > 0 Then
                ' A timestamp in the name keeps each call's file apart. The "ag" prefix and ".sig"
                ' extension match the wildcard cleanup below.
                sFileSIG = "ag" & sORDER & Format(Now, "ddMMyyyyHHmmss") & ".sig"
                With myStr
                    .Type = ADODB.StreamTypeEnum.adTypeBinary
                    .Open()
                    .Write(myRec.Fields("sSIGNATURE"))
                    .SaveToFile(cnstFILEPATH & sFileSIG, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With
                fsRead = New FileStream(cnstFILEPATH & sFileSIG, FileMode.Open, FileAccess.Read)
                myStr = Nothing
                lLongfile = fsRead.Length
                ' VB array bounds are inclusive, so the upper bound is length minus one. For
                ' example, a 2048-byte file gives uImage(2047), which holds all 2048 bytes.
                ReDim uImage(lLongfile - 1)
                fsRead.Read(uImage, 0, lLongfile)
                fsRead.Close()
            End If
            myRec.Close()
        Catch ex As Exception
            If fsRead IsNot Nothing Then fsRead.Close()
        End Try
        Try
            ' Deletes every ag*.sig file in cnstFILEPATH, including files left by earlier calls.
            ' If none exist, the error is ignored.
            Kill(cnstFILEPATH & "ag*.sig")
        Catch ex As Exception

        End Try

        Return uImage
    End Function

End Module
