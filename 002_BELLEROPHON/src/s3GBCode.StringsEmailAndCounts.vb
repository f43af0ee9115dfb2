' Looks up users, their stored wallpaper image and status, fills table id columns with seeds, and
' scrubs strings. It also splits grid references, computes week numbers, filters keypresses, sends
' SMTP mail, counts rows and decides button-level access. Database helpers run commands on the
' frmBellerophon OleDb connection or open ADODB recordsets on its other connection. Most of them
' catch errors and answer with a sentinel such as -1 or 0, sometimes after a cMsgBox dialog.
' CreateTableSYSIDs and UpdateTableSYSIDs take one GetNewSeed value per row. CanUserAccess
' combines a per-user query, GetGroupSecAccess and the user's ACCESSLEVEL into one yes or no.
Imports System.IO
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net

Partial Module s3GBCode
    ''' <summary>
    ''' Returns Nothing when the user has no s3USERCUSTOM row or a NULL BACKIMAGE. Otherwise the
    ''' first row's blob is written to s3WALLPAPER.jpg under cnstFILEPATH, overwriting any earlier
    ''' copy, and read back from that file. Nothing here catches errors, so a failed query, write or
    ''' decode reaches the caller.
    ''' </summary>
    Function GetUserPicture(ByRef myMain As frmBellerophon, ByVal UserID As Long) As Image
        Dim myRS As New ADODB.Recordset
        Dim mySTRM As New ADODB.Stream
        Dim myStr As String
        Dim fs As FileStream
        GetUserPicture = Nothing
        myStr = "SELECT BACKIMAGE FROM s3USERCUSTOM where USERID=" & UserID.ToString & ";"
        myRS.Open(myStr, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRS.RecordCount > 0 Then
            If Not myRS.Fields("BACKIMAGE").Value Is DBNull.Value Then
                With mySTRM
                    .Type = ADODB.StreamTypeEnum.adTypeBinary
                    .Open()
                    .Write(myRS.Fields("BACKIMAGE"))
                    .SaveToFile(cnstFILEPATH & "s3WALLPAPER.jpg", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With
                mySTRM = Nothing
                fs = New FileStream(cnstFILEPATH & "s3WALLPAPER.jpg", FileMode.Open, FileAccess.Read)
                ' Image.FromStream needs its stream open for the image's lifetime, so the pixels
                ' are copied into a new Bitmap before the stream and loaded image are released.
                Using img As Image = Drawing.Image.FromStream(fs)
                    GetUserPicture = New Drawing.Bitmap(img)
                End Using
                fs.Close()
            End If
        End If
        myRS.Close()
    End Function
    ' Finds the System UserID
    Function SystemID(ByRef MyMain As frmBellerophon) As Long
        Dim myCMD As New OleDbCommand
        Dim SYSID As Long = -1
        Dim myStr As String = "SELECT SYSID from s3USER WHERE USERNAME='SYSTEM'"
        Try
            myCMD.CommandText = myStr
            myCMD.Connection = MyMain.myOleConnection
            ' ExecuteScalar gives Nothing when no row matches, which becomes 0 in a Long, so 0
            ' means no SYSTEM user and -1 means the first query threw.
            SYSID = myCMD.ExecuteScalar
            ' The argonaut user is tried only when the SYSTEM lookup found nothing and cnstbCRMVer
            ' is set; if that second query throws, SYSID stays 0, not -1.
            If SYSID = 0 And cnstbCRMVer Then
                myStr = "SELECT SYSID from s3USER WHERE USERNAME='argonaut'"
                myCMD.CommandText = myStr
                SYSID = myCMD.ExecuteScalar
            End If
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", _
                    "Error ugetting SYSTEMID" & vbCrLf & _
                    "Please contact support, quote error M001", _
                    "Corvane Management System - Message Module", False, False)
        End Try
        SystemID = SYSID
    End Function
    Function USERIDFROMSTAFFID(ByRef myConn As OleDbConnection, ByVal USERSYSID As Long) As Long
        Dim myCMD As New OleDbCommand
        Dim USERID As Long = -1
        Dim myStr As String = "SELECT USERID from s3STAFF WHERE SYSID=" & USERSYSID.ToString()
        Try
            myCMD.CommandText = myStr
            myCMD.Connection = myConn
            ' Gives 0 when no staff row has this SYSID and -1 only when the query throws.
            USERID = myCMD.ExecuteScalar
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", _
                    "Error GETTING USERID" & vbCrLf & _
                    "Please contact support, quote error M001", _
                    "Corvane Management System - Message Module", False, False)
        End Try
        USERIDFROMSTAFFID = USERID
    End Function
    Function GetUserStatus(ByRef myConn As OleDbConnection, ByVal USERSYSID As Long) As String
        Dim myCMD As New OleDbCommand
        Dim myStatus As Long = -1
        ' Takes the newest movement, by highest sysid, dated today or later; the date is compared
        ' as an MM/dd/yyyy text literal.
        Dim myStr As String = "select TOP 1 STATUS from s3USERMOVEMENTS where USERID=" & USERSYSID.ToString & " and sDATE>='" & Format(Now, "MM/dd/yyyy") & "' order by  sysid desc"
        Try
            myCMD.CommandText = myStr
            myCMD.Connection = myConn
            myStatus = myCMD.ExecuteScalar
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", _
                    "Error GETTING user status" & vbCrLf & _
                    "Please contact support, quote error M001", _
                    "Corvane Management System - Message Module", False, False)
        End Try
        ' The numeric status is returned as text, e.g. "3"; "0" means no movement today and "-1" a
        ' failed query.
        GetUserStatus = myStatus
    End Function
    ''' <summary>
    ''' Inserts NumberOfSeeds rows that set only FieldName, each to its own GetNewSeed value, so
    ''' other columns take their defaults or NULL; a zero or negative count inserts nothing. With no
    ''' Try, a failure stops the loop and rows already inserted remain.
    ''' </summary>
    Sub CreateTableSYSIDs(ByVal TableName As String, ByVal FieldName As String, ByVal NumberOfSeeds As Integer, ByRef mydad As frmBellerophon)
        Dim myCMD As New OleDbCommand
        Dim I As Integer
        Dim myStr As String
        For I = 1 To NumberOfSeeds
            myStr = "INSERT INTO " & TableName & " (" & FieldName & ") VALUES (" & GetNewSeed(mydad).ToString & ")"
            myCMD.CommandText = myStr
            myCMD.Connection = mydad.myOleConnection
            myCMD.ExecuteScalar()
        Next
    End Sub
    ''' <summary>
    ''' Replaces the values 1 to NumberOfSeeds in FieldName with fresh seeds, one GetNewSeed per
    ''' value: with 3, rows holding 1, 2 and 3 each get a new id. Rows sharing one of those values
    ''' all receive the same seed.
    ''' </summary>
    Sub UpdateTableSYSIDs(ByVal TableName As String, ByVal FieldName As String, ByVal NumberOfSeeds As Integer, ByRef mydad As frmBellerophon)
        Dim myCMD As New OleDbCommand
        Dim I As Integer
        Dim myStr As String
        For I = 1 To NumberOfSeeds
            myStr = "Update " & TableName & " Set  " & FieldName & " = " & GetNewSeed(mydad).ToString & " Where " & FieldName & " = " & I.ToString
            myCMD.CommandText = myStr
            myCMD.Connection = mydad.myOleConnection
            myCMD.ExecuteScalar()
        Next
    End Sub
    ''' <summary>
    ''' Doubles every apostrophe so the text can sit inside a SQL string literal: O'Neil becomes
    ''' O''Neil. Nothing gives an empty string, since Len(Nothing) is 0.
    ''' </summary>
    Function CheckString(ByVal myString As String) As String
        Dim myStr As String
        Dim myCount As Integer
        myStr = ""
        For myCount = 1 To Len(myString)
            If Mid(myString, myCount, 1) = "'" Then
                myStr = myStr & "'"
            End If
            myStr = myStr & Mid(myString, myCount, 1)
        Next
        CheckString = myStr
    End Function
    ''' <summary>
    ''' Swaps each comma for a space rather than deleting it, so length is kept: "a,b" gives "a b".
    ''' Text without commas, including Nothing, is returned unchanged.
    ''' </summary>
    Function RemoveComma(ByVal myStr As String) As String
        Dim newStr As String
        Dim count As Integer
        newStr = ""
        count = 0
        If InStr(1, myStr, ",", CompareMethod.Text) Then
            For count = 1 To Len(myStr)
                If Mid(myStr, count, 1) = "," Then
                    newStr = newStr & " "
                Else
                    newStr = newStr & Mid(myStr, count, 1)
                End If
            Next
        Else
            newStr = myStr
        End If
        RemoveComma = newStr
    End Function
    ''' <summary>
    ''' Only carriage returns become spaces; line feeds stay, so "a" &amp; vbCrLf &amp; "b" becomes
    ''' "a " &amp; vbLf &amp; "b".
    ''' </summary>
    Function RemoveCR(ByVal myStr As String) As String
        Dim newStr As String
        Dim count As Integer
        newStr = ""
        count = 0
        If InStr(1, myStr, Chr(13), CompareMethod.Text) Then
            For count = 1 To Len(myStr)
                If Mid(myStr, count, 1) = Chr(13) Then
                    newStr = newStr & " "
                Else
                    newStr = newStr & Mid(myStr, count, 1)
                End If
            Next
        Else
            newStr = myStr
        End If
        RemoveCR = newStr
    End Function
    ''' <summary>
    ''' Deletes only ASCII spaces; tabs and other whitespace characters are kept.
    ''' </summary>
    Function RemoveSpaces(ByVal myStr As String) As String
        Dim newStr As String
        Dim count As Integer
        newStr = ""
        count = 0
        If InStr(1, myStr, Chr(32), CompareMethod.Text) Then
            For count = 1 To Len(myStr)
                If Not Mid(myStr, count, 1) = Chr(32) Then
                    newStr = newStr & Mid(myStr, count, 1)
                End If
            Next
        Else
            newStr = myStr
        End If
        RemoveSpaces = newStr
    End Function
    ''' <summary>
    ''' Char.IsLetterOrDigit accepts any Unicode letter or digit, so accented letters such as é pass
    ''' as well as A to Z; of all other characters only the plain space is kept.
    ''' </summary>
    Function CleanString(ByVal myString As String) As String
        Dim count As Short
        Dim myStr As String
        Dim x As Char
        Dim bAlpha As Boolean
        myStr = ""
        For count = 1 To Len(myString)
            'Valid characters, 0 to 9, plus A to Z and a to z.
            x = Mid(myString, count, 1)
            bAlpha = Char.IsLetterOrDigit(x)
            If bAlpha = True Then
                myStr = myStr & x
            Else
                If x = " " Then
                    myStr = myStr & x
                End If
            End If
        Next
        CleanString = myStr
    End Function
    ''' <summary>
    ''' Letters count only in the first two positions; a letter further on is dropped, and every
    ''' non-letter, spaces included, goes into temp. Two leading letters are looked up in s3GRIDREFS
    ''' for a two-digit prefix, and with one or no letters the prefix is empty. On unknown letters
    ''' or any error a message is shown and G keeps 0 in any field not yet set.
    ''' </summary>
    Function ConvertGridRef(ByVal myGridReference As String, ByRef myDad As frmBellerophon) As GRIDREF
        Dim count As Short
        Dim myStr, myLetters, myDigits, myNorth, myEast, temp As String
        Dim x As Char
        Dim length As Short
        Dim bLetters, bDigits, bErr As Boolean
        myLetters = ""
        temp = ""
        myDigits = ""
        myStr = ""
        Dim G As GRIDREF
        G.E = 0
        G.N = 0
        Try
            For count = 1 To Len(myGridReference)
                x = Mid(myGridReference, count, 1)
                If Char.IsLetter(x) = True Then
                    bLetters = True
                    If count = 1 Or count = 2 Then myLetters = myLetters & x
                Else
                    bDigits = True
                    temp = temp & x
                End If
            Next
            If Not myLetters = "" Then
                If Len(myLetters) = 2 Then
                    'Checking grid letters and returning the digits that represent them
                    Dim myCMD As String = ""
                    Dim myRS As New ADODB.Recordset
                    myCMD = "SELECT * FROM s3GRIDREFS WHERE gGRIDLETTERS='" & myLetters & "'"
                    myRS.Open(myCMD, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If myRS.RecordCount > 0 Then
                        myDigits = myRS.Fields("gGRIDDIGITS").Value
                    Else
                        cMsgBoxOK("Ok", "The letters of the Grid Reference are not valid. Please double check.", "Error", False, False)
                        bErr = True
                    End If
                    myRS.Close()
                End If
            End If
            ' Divide the digits in two; the first grid digit goes before the first half for the Easting and the last grid digit before the second half for the Northing
            If Not bErr Then
                ' CInt rounds halves to even, so odd lengths make the halves overlap or skip a
                ' digit. Seven digits give 4, so both halves take the middle digit; five digits
                ' give 2, so the middle digit is dropped.
                length = CInt(Len(temp) / 2)
                myStr = Left(temp, length)
                ' Example: temp "123456" with looked-up digits "41" gives Easting "4123" and
                ' Northing "1456".
                myEast = Left(myDigits, 1) & myStr
                myStr = Right(temp, length)
                myNorth = Right(myDigits, 1) & myStr

                G.E = myEast
                G.N = myNorth
            End If
        Catch ex As Exception
            'Error so reurn 0 for Easting and Northing values
            cMsgBoxOK("Ok", "There was an error Converting the Grid Ref. Please double check or enter a Post Code or Town/City Name instead.", "Error", False, False)
        End Try
        ConvertGridRef = G
    End Function
    ''' <summary>
    ''' Uses weekday numbers with 0 for Sunday, and yyyy holds the day of the year. For 1 January
    ''' 2024, a Monday: jan1wd is 1, firstwd 7, and X = (1 - 7 - 4) / 7 ≈ -1.43 is stored as the
    ''' Integer -1. Since firstwd &gt;= 4, the result is -1 + 2 = 1. For 8 January, -3/7 is stored
    ''' as 0, giving week 2.
    ''' </summary>
    Function WeekNumber(ByVal myDate As Date) As Integer
        Dim yyyy, jan1wd, dec31wd, firstwd, lastwd, X, noWeeks As Integer
        Dim bHas53Weeks As Boolean
        yyyy = myDate.DayOfYear
        jan1wd = Weekday(DateSerial(Year(myDate), 1, 1), FirstDayOfWeek.Sunday) - 1
        dec31wd = Weekday(DateSerial(Year(myDate), 12, 31), FirstDayOfWeek.Sunday) - 1
        firstwd = 7 - (jan1wd - 1)
        lastwd = 7 - (dec31wd - 1)
        ' Week 53 is kept only in years whose 1 January or 31 December falls on day 4, Thursday;
        ' in other years a count above 52 becomes week 1.
        If jan1wd = 4 Or dec31wd = 4 Then bHas53Weeks = True Else bHas53Weeks = False
        X = (yyyy - firstwd - 4) / 7
        If firstwd >= 4 Then noWeeks = Fix(X) + 2 Else noWeeks = Fix(X) + 1
        If noWeeks > 52 And Not bHas53Weeks Then noWeeks = 1
        ' Week 0 means the date belongs to the previous year's last week, found by recursing on
        ' that year's 31 December.
        If noWeeks = 0 Then noWeeks = WeekNumber(DateSerial(Year(myDate) - 1, 12, 31))
        WeekNumber = noWeeks
    End Function
    ''' <summary>
    ''' True flags a character that is neither a letter nor a digit and whose code is not 8, the
    ''' ASCII backspace; letters, digits and backspace give False.
    ''' </summary>
    Function AllowLetterOrDigit(ByVal myChar As String) As Boolean
        Dim S As Boolean = False
        If Char.IsLetterOrDigit(myChar) = False Then
            If Not Asc(myChar).ToString = 8 Then
                S = True
            End If
        End If
        AllowLetterOrDigit = S
    End Function
    ''' <summary>
    ''' Same rule using Char.IsNumber, which also accepts Unicode numeric characters such as
    ''' superscripts and fractions, not only 0 to 9.
    ''' </summary>
    Function AllowNumber(ByVal myChar As String) As Boolean
        Dim S As Boolean = False
        If Char.IsNumber(myChar) = False Then
            If Not Asc(myChar).ToString = 8 Then
                S = True
            End If
        End If
        AllowNumber = S
    End Function
    ''' <summary>
    ''' A point, code 46, is flagged only when the control's text already holds one: typing "." into
    ''' "12.5" finds it at position 3 and returns True, while into "12" it returns False.
    ''' </summary>
    Function AllowNumberAnd1DecPoint(ByVal myChar As String, ByVal myControl As Windows.Forms.Control) As Boolean
        Dim S As Boolean = False
        If Char.IsNumber(myChar) = False Then
            If Not Asc(myChar).ToString = 8 And Not Asc(myChar).ToString = 46 Then
                S = True
            Else
                If Asc(myChar).ToString = 46 Then     'DECIMAL POINT
                    Dim myINSTR As Integer = InStr(1, myControl.Text, ".")
                    If myINSTR >= 1 Then S = True
                End If
            End If
        End If
        AllowNumberAnd1DecPoint = S
    End Function
    ''' <summary>
    ''' Sends one message through cnstMailServer with the current Windows user's network
    ''' credentials, adding Bcc only when it is non-empty. A failed attachment add is skipped
    ''' silently, and any other failure ends in a single error dialog without rethrowing.
    ''' </summary>
    Sub SendEmail(ByVal myEmailFrom As String, ByVal myEmailTo As String, ByVal mySubject As String, ByVal myMessage As String, Optional ByVal myHTMLFormat As Boolean = False, Optional ByVal myAttachment As System.Net.Mail.Attachment = Nothing, Optional ByVal myBCC As String = "")
        Dim myMM As New System.Net.Mail.MailMessage
        Dim myMAC As New System.Net.Mail.MailAddressCollection
        Dim mySmtpClient As New System.Net.Mail.SmtpClient
        Dim myStr, myBody, mySendTo As String
        myStr = mySubject
        myBody = myMessage
        mySendTo = myEmailTo
        Try
            myMM = New System.Net.Mail.MailMessage
            With myMM
                If Not myBCC = "" Then .Bcc.Add(myBCC)
                .To.Add(mySendTo)
                myMAC.Add(myEmailFrom)
                .From = myMAC(0)
                .Subject = myStr
                .Body = myBody
                .IsBodyHtml = myHTMLFormat
                If Not myAttachment Is Nothing Then
                    Try
                        .Attachments.Add(myAttachment)
                    Catch ex As Exception

                    End Try
                End If
            End With
            mySmtpClient.Host = cnstMailServer
            mySmtpClient.Credentials = CredentialCache.DefaultNetworkCredentials
            mySmtpClient.Send(myMM)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error sending Email.", "Error", False, False)
        Finally
            ' The attachment is disposed whether or not sending worked, so a caller must not reuse
            ' it afterwards.
            If Not myAttachment Is Nothing Then myAttachment.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Each list item is used as a file path for a new Attachment; a file that cannot be opened is
    ''' skipped and the others are still sent.
    ''' </summary>
    Sub SendEmailWithFiles(ByVal myEmailFrom As String, ByVal myEmailTo As String, ByVal mySubject As String, ByVal myMessage As String, ByVal myHTMLFormat As Boolean, Optional ByVal myList As ListBox = Nothing, Optional ByVal myBCC As String = "")
        Dim myMM As New System.Net.Mail.MailMessage
        Dim myMAC As New System.Net.Mail.MailAddressCollection
        Dim mySmtpClient As New System.Net.Mail.SmtpClient
        Dim myStr, myBody, mySendTo As String
        Dim myCount As Short = 0
        myStr = mySubject
        myBody = myMessage
        mySendTo = myEmailTo
        Try
            myMM = New System.Net.Mail.MailMessage
            With myMM
                If Not myBCC = "" Then .Bcc.Add(myBCC)
                .To.Add(mySendTo)
                myMAC.Add(myEmailFrom)
                .From = myMAC(0)
                .Subject = myStr
                .Body = myBody
                .IsBodyHtml = myHTMLFormat
                If Not myList Is Nothing Then
                    Try
                        Dim Att As System.Net.Mail.Attachment
                        For myCount = 0 To CShort(myList.Items.Count - 1)
                            Try
                                Att = New System.Net.Mail.Attachment(myList.Items(myCount))
                                .Attachments.Add(Att)
                            Catch ex As Exception
                                'Skip this file and carry on with the rest.
                            End Try
                        Next
                    Catch ex As Exception
                        'Just ignore an missed files.
                    End Try
                End If
            End With
            mySmtpClient.Host = cnstMailServer
            mySmtpClient.Credentials = CredentialCache.DefaultNetworkCredentials
            mySmtpClient.Send(myMM)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error sending Email.", "Error", False, False)
        Finally
            ' Disposing the message also disposes its attachments, releasing the files opened
            ' above.
            myMM.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' COUNT(SYSID) skips rows whose SYSID is NULL, and any error yields 0, so 0 cannot tell an
    ''' empty table from a failed query.
    ''' </summary>
    Function RecordCount(ByRef myDad As frmBellerophon, ByVal myTable As String) As Integer
        Dim myCount As Integer = 0
        Try
            Dim myCMD As New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            Dim myStr As String = "SELECT COUNT( SYSID) from " & myTable
            myCMD.CommandText = myStr
            myCount = myCMD.ExecuteScalar
            Return myCount
        Catch ex As Exception
            Return myCount
        End Try
    End Function
    ''' <summary>
    ''' Same count over a caller-chosen column, so NULLs in that column are not counted.
    ''' </summary>
    Function RecordCountByField(ByRef myDad As frmBellerophon, ByVal myField As String, ByVal myTable As String) As Integer
        Dim myCount As Integer = 0
        Try
            Dim myCMD As New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            Dim myStr As String = "SELECT COUNT(" & myField & ") from " & myTable
            myCMD.CommandText = myStr
            myCount = myCMD.ExecuteScalar
            Return myCount
        Catch ex As Exception
            Return myCount
        End Try
    End Function
    ''' <summary>
    ''' myCond is placed after WHERE verbatim, so it must be a complete SQL condition such as
    ''' STATUS=1.
    ''' </summary>
    Function CondRecordCount(ByRef myDad As frmBellerophon, ByVal myTable As String, ByVal myCond As String) As Integer
        Dim myCount As Integer = 0
        Try
            Dim myCMD As New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            Dim myStr As String = "SELECT COUNT( SYSID) from " & myTable & " WHERE " & myCond
            myCMD.CommandText = myStr
            myCount = myCMD.ExecuteScalar
            Return myCount
        Catch ex As Exception
            Return myCount
        End Try
    End Function
    ''' <summary>
    ''' Combines the column choice of RecordCountByField with the condition of CondRecordCount;
    ''' errors also give 0.
    ''' </summary>
    Function CondRecordCountByField(ByRef myDad As frmBellerophon, ByVal myField As String, ByVal myTable As String, ByVal myCond As String) As Integer
        Dim myCount As Integer = 0
        Dim myCMD As OleDbCommand
        Dim myStr As String
        Try
            myCMD = New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            myStr = "SELECT COUNT(" & myField & ") from " & myTable & " WHERE " & myCond
            myCMD.CommandText = myStr
            myCount = myCMD.ExecuteScalar
            Return myCount
        Catch ex As Exception
            Return myCount
        End Try
    End Function
    ''' <summary>
    ''' Beta forms skip the database and are open only when cnstSERVERNAME is SQLSERVER or the user
    ''' name is bTest. Other forms are granted by a matching user row, else by GetGroupSecAccess.
    ''' Access is then forced on when ACCESSLEVEL is 10, a lookup that reads myDad.UserId rather
    ''' than uuser.
    ''' </summary>
    Function CanUserAccess(ByRef myDad As frmBellerophon, ByVal fform As String, ByVal bbutton As String, ByVal uuser As String, Optional ByVal bBetaForm As Boolean = False) As Boolean
        CanUserAccess = False
        If Not bBetaForm Then
            Dim myCMD As OleDbCommand
            Dim myACCESS As Long
            Dim UserAccessLevel As Short
            Dim myStr As String
            myCMD = New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            Try
                ' The inner joins require the button to have both a form row and a module row; a
                ' button lacking either is not found here.
                myStr = "SELECT TOP 1 s3SECURITYACCESS.SYSID FROM s3SECURITYACCESS INNER JOIN s3SECURITYBUTTONS ON s3SECURITYACCESS.oOPTIONID = s3SECURITYBUTTONS.SYSID INNER JOIN s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID INNER JOIN s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID WHERE s3SECURITYACCESS.USERID=? AND s3SECURITYFORMS.sFORMNAME=? AND s3SECURITYBUTTONS.bBUTTONSYSNAME=?"
                myCMD.CommandText = myStr
                ' CLng throws on a non-numeric uuser, which lands in the Catch and denies access.
                ' The three parameters bind by position, so their order must follow the ? markers.
                myCMD.Parameters.AddWithValue("@USERID", CLng(uuser))
                myCMD.Parameters.AddWithValue("@FORMNAME", If(fform, ""))
                myCMD.Parameters.AddWithValue("@BUTTONNAME", If(bbutton, ""))
                myACCESS = myCMD.ExecuteScalar
                ' Cleared because the next query reuses this command and has no placeholders.
                myCMD.Parameters.Clear()
                ' ExecuteScalar gives Nothing when no row matches, which reads as 0 here and so
                ' grants nothing.
                If myACCESS > 0 Then
                    CanUserAccess = True
                End If
                If CanUserAccess = False Then
                    CanUserAccess = GetGroupSecAccess(uuser, fform, bbutton, myDad)
                End If
                'Checking the User Access Level
                myStr = "select ACCESSLEVEL from s3USER where SYSID=" & myDad.UserId.ToString
                myCMD.CommandText = myStr
                UserAccessLevel = myCMD.ExecuteScalar
                If UserAccessLevel = 10 Then
                    CanUserAccess = True
                End If
                ' The denial dialog appears once, only after every check has failed.
                If CanUserAccess = False Then cMsgBoxOK("Ok", "Contact your SuperUser or Line Manager.", "ACCESS DENIED", True, False)
            Catch ex As Exception
                CanUserAccess = False
                cMsgBoxOK("Ok", "There was an Error checking your Access Level. You have been automatically Denied Access. Contact I.T. for further Assistance.", "Error", False, False)
            End Try
        Else
            If cnstSERVERNAME = "SQLSERVER" Or myDad.UserName = "bTest" Then
                CanUserAccess = True
            Else
                CanUserAccess = False
                cMsgBoxOK("Ok", "Beta: Access Denied.", "Beta", True, True)
            End If
        End If
    End Function
End Module
