' Shows a staff time-and-attendance board on two tabs and keeps a log of staff movements. On load
' it reads the agHRMAINT settings, builds the attendance table's columns and fills it with staff
' who are either scheduled now or signed in. It then starts a one-second timer that reloads the
' board every ten minutes. The card caption draw handler picks each card's colour and also writes
' automatic sign-outs and Unauthorised attendance records. The movements tab lists agHRINOUT rows
' through a SQL fragment and positional parameters that bttnFilter_Click builds and then resets.
' Edits to Time or Date there are checked against the nearest rows for the same staff member
' before UpdateMovement saves them.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab

Public Class frmHRTimeAndAttendance
    Inherits DevExpress.XtraEditors.XtraForm

#Region "     Declarations                        "
    ''' <summary>
    ''' Parent form that supplies the ADO connection (myConnection), the OleDb connection
    ''' (myOleConnection) and UserId. It must be assigned before the form loads, because the Load
    ''' handler queries through it straight away.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Scratch SQL text shared by the Load handler, GetDataField and the caption-drawing inserts.
    ''' It holds only the statement built most recently.
    ''' </summary>
    Private mySQLString As String
    ''' <summary>
    ''' Command object reused by every GetDataField call; each call overwrites its text and
    ''' connection.
    ''' </summary>
    Private myExec As New OleDb.OleDbCommand
    ''' <summary>
    ''' Scratch SQL text shared by the automatic sign-out insert and UpdateMovement.
    ''' </summary>
    Private myExecString As String
    ''' <summary>
    ''' Scan index shared by both neighbour searches in gridviewMovement_CellValueChanged.
    ''' </summary>
    Private iAloop As Integer
    ''' <summary>
    ''' Three-letter day code set by PopStaff. It is spliced into agHRSTAFFHOURS column names, so
    ''' MON selects dMONSTART and dMONFIN.
    ''' </summary>
    Private myDay As String

    'First Attendance Tab
    Private myAttendTable As New DataTable("Staff Attendance")

    'Second Movements Tab
    Private myMovementTable As New DataTable("Staff Movements")

    ''' <summary>
    ''' "AND ..." clauses appended to the WHERE of PopStaffMovements. Each "?" in it must match, in
    ''' the same order, one entry of myFilterParams.
    ''' </summary>
    Private myFilter As String = ""
    Private myFilterParams As New ArrayList
    ''' <summary>
    ''' Set when bttnFilter_Click adds at least one criterion; only then does it reload the
    ''' movements.
    ''' </summary>
    Private blnFilter As Boolean = False
    ''' <summary>
    ''' Runs parallel to the comboStaff items: index i holds the staff ID for the i-th name, so
    ''' comboStaff.SelectedIndex selects the ID.
    ''' </summary>
    Private arrStaffID As New ArrayList
    Private arrStaffOther As New ArrayList
    ''' <summary>
    ''' True while PopStaffMovements refills the grid, so gridviewMovement_CellValueChanged does not
    ''' treat the reload as a user edit.
    ''' </summary>
    Private blnInOutLoading As Boolean = False
    Private Structure StaffDetail
        Friend StaffID As String
        Friend Name As String
        Friend CurrentWeek As Integer
    End Structure
    ''' <summary>
    ''' Appended verbatim to the end of the PopStaff WHERE clause; an empty value leaves the query
    ''' unchanged.
    ''' </summary>
    Public sGroupFilt As String = ""
    Private sStaffSelect As String = ""
    ''' <summary>
    ''' Hours after which a signed-in card is signed out automatically. Read from the "Auto Sign
    ''' Out" setting, with 10 as the default.
    ''' </summary>
    Private myRefreshTime As Integer
    ''' <summary>
    ''' Minutes of grace after a scheduled start before an OUT staff member is recorded as
    ''' Unauthorised. Read from "Sign Period", with 15 as the default.
    ''' </summary>
    Private myLateAway As Integer
    ''' <summary>
    ''' Hours an AWAY status may last before it is recorded as Unauthorised. Read from "Max Away
    ''' Time", with 15 as the default.
    ''' </summary>
    Private myAwayMax As Integer

#End Region

#Region "     Functions & Subs                    "

    ''' <summary>
    ''' Returns a new bitmap where each pixel is replaced by a weighted luminance grey; the source
    ''' is left unchanged. Pure red (255,0,0) gives 76.5, which the Integer conversion rounds to the
    ''' even 76. White gives 255. Alpha is not carried over, so the result is opaque.
    ''' </summary>
    Public Function ConvertToGrayscale(ByVal source As Bitmap) As Bitmap
        Dim bm As Bitmap = New Bitmap(source.Width, source.Height)
        Dim c As Color
        Dim w As Integer

        ' Rows run in the outer loop and columns in the inner one. GetPixel and SetPixel are
        ' called once per pixel, so cost grows with area; the pictures passed in are 50 pixels
        ' high.
        For i As Integer = 0 To bm.Height - 1
            For j As Integer = 0 To bm.Width - 1

                c = source.GetPixel(j, i)

                w = CType((c.R * 0.3 + c.G * 0.59 + c.B * 0.11), Integer)

                bm.SetPixel(j, i, Color.FromArgb(w, w, w))

            Next
        Next
        Return bm
    End Function

    ''' <summary>
    ''' Clears myAttendTable and refills it from one query. PopAttendtable must already have created
    ''' the columns, because rows are set by column name. A staff member is returned in three cases:
    ''' today's rotation week applies and the time is within today's start and finish; the time is
    ''' outside that window but their latest agHRINOUT status is IN; or they are IN and have no
    ''' start time for today. A staff member with several matching hours rows can appear more than
    ''' once.
    ''' </summary>
    Private Sub PopStaff()
        Try
            myAttendTable.Rows.Clear()

            ' Maps today's weekday to the column-name prefix used by every dXXXSTART and dXXXFIN
            ' reference in the query below.
            Select Case Today.DayOfWeek
                Case DayOfWeek.Monday
                    myDay = "MON"
                Case DayOfWeek.Tuesday
                    myDay = "TUE"
                Case DayOfWeek.Wednesday
                    myDay = "WED"
                Case DayOfWeek.Thursday
                    myDay = "THU"
                Case DayOfWeek.Friday
                    myDay = "FRI"
                Case DayOfWeek.Saturday
                    myDay = "SAT"
                Case DayOfWeek.Sunday
                    myDay = "SUN"
            End Select


            ' The rotation week is the weeks elapsed since dWEEKSTART, minus the latest iWEEK
            ' times the integer quotient of the two, plus one: a cycle position from 1 to iWEEK.
            ' With a two-week cycle and 5 weeks elapsed, 5 - 2*(5/2=2) + 1 = 2. Today's start and
            ' finish are rebuilt from today's DATENAME parts plus the stored hour, minute and
            ' second, then cast to DATETIME. STATUS falls back to 'OUT' and TIME and DATE to
            ' GETDATE() when there is no movement. SCHEDULED is the text 'TRUE' or 'FALSE'.
            sStaffSelect = _
                             "SELECT     s3STAFF.FORENAME, s3STAFF.SURNAME, " _
                                & "(SELECT     TOP (1) IMAGE " _
                                & "FROM          s3STAFFIMAGES " _
                                & "WHERE      (STAFFID = s3STAFF.SYSID)) AS IMAGE, " _
                                & "s3STAFF.STAFFID, " _
                                & "ISNULL ((SELECT     TOP (1) bSTATUS " _
                                    & "FROM         agHRINOUT " _
                                    & "WHERE     (sSTAFFID = s3STAFF.STAFFID) ORDER BY SYSHRINOUT DESC), 'OUT') AS STATUS, " _
                                & "(SELECT     TOP (1) sTYPE " _
                                & "FROM          agHRSTAFFATTENDANCE " _
                                & "WHERE      (sSTAFFID = s3STAFF.STAFFID) AND (CAST(DATENAME(day, GETDATE())" _
                                & " + '/' + DATENAME(month, GETDATE()) + '/' + DATENAME(year, GETDATE()) " _
                                & " + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "START) + ':' " _
                                & "+ DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "START) + ':' + DATENAME(second, " _
                                & " agHRSTAFFHOURS.d" & myDay & "START) AS DATETIME) >= dSTART) AND (CAST(DATENAME(day, GETDATE())" _
                                & " + '/' + DATENAME(month, GETDATE())  + '/' + DATENAME(year, GETDATE()) + ' ' + DATENAME(hour, " _
                                & "agHRSTAFFHOURS.d" & myDay & "START) + ':' + DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "START) " _
                                & " + ':' + DATENAME(second, agHRSTAFFHOURS.d" & myDay & "START) AS DATETIME) <= dEND) AND " _
                                & "(agHRSTAFFHOURS.iWEEK = (SELECT     TOP (1) DATEDIFF(week, ISNULL ((SELECT     TOP (1) dWEEKSTART " _
                                  & "FROM         agHRSTAFFHOURS AS agHRSTAFFHOURS_2 " _
                                  & "WHERE     (sSTAFFID = agHRSTAFFHOURS_3.sSTAFFID)), GETDATE()), GETDATE()) - (SELECT     TOP (1) iWEEK " _
                                  & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                  & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC) * " _
                                  & "(DATEDIFF(week, ISNULL(dWEEKSTART, GETDATE()), GETDATE()) / (SELECT     TOP (1) iWEEK " _
                                    & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                    & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC)) + 1 AS FORMULA " _
                                    & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_3 " _
                                    & "WHERE      (sSTAFFID = s3STAFF.STAFFID)))) AS ATTENDANCE, " _
                                & "ISNULL ((SELECT     TOP (1) dTIME " _
                                & "FROM         agHRINOUT AS agHRINOUT_3 " _
                                & "WHERE     (sSTAFFID = s3STAFF.STAFFID) ORDER BY SYSHRINOUT DESC), GETDATE()) AS TIME, " _
                                & "ISNULL ((SELECT     TOP (1) dDATE " _
                                & "FROM         agHRINOUT AS agHRINOUT_2 " _
                                & "WHERE     (sSTAFFID = s3STAFF.STAFFID) ORDER BY SYSHRINOUT DESC), GETDATE()) AS DATE, " _
                                & "agHRSTAFFHOURS.d" & myDay & "START AS START, agHRSTAFFHOURS.d" & myDay & "FIN AS FINISH, (SELECT     TOP (1) DATEDIFF(week, ISNULL " _
                                  & "((SELECT     TOP (1) dWEEKSTART " _
                                  & "FROM         agHRSTAFFHOURS AS agHRSTAFFHOURS_2 " _
                                  & "WHERE     (sSTAFFID = agHRSTAFFHOURS_3.sSTAFFID)), " _
                                    & "GETDATE()), GETDATE()) - (SELECT     TOP (1) iWEEK " _
                                  & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                  & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC) * " _
                                  & "(DATEDIFF(week, ISNULL(dWEEKSTART, GETDATE()), GETDATE()) " _
                                  & "/ (SELECT     TOP (1) iWEEK " _
                                  & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                  & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC)) + 1 AS FORMULA " _
                                & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_3 " _
                                & "WHERE      (sSTAFFID = s3STAFF.STAFFID)) AS WEEK, " _
                                & "(CASE WHEN GETDATE() >= CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, " _
                                & "GETDATE())  + '/' + DATENAME(year, GETDATE()) + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "START) " _
                                & "+ ':' + DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "START) " _
                                & " + ':' + DATENAME(second, agHRSTAFFHOURS.d" & myDay & "START) AS DATETIME) AND GETDATE() " _
                                & "<= CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, GETDATE()) " _
                                & " + '/' + DATENAME(year, GETDATE()) + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "FIN) " _
                                & "+ ':' + DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "FIN) " _
                                & " + ':' + DATENAME(second, agHRSTAFFHOURS.d" & myDay & "FIN) " _
                                & "AS DATETIME) THEN 'TRUE' ELSE 'FALSE' END) AS SCHEDULED " _
                            & "FROM         s3STAFF LEFT OUTER JOIN " _
                                & "agHRSTAFFHOURS ON s3STAFF.STAFFID = agHRSTAFFHOURS.sSTAFFID LEFT OUTER JOIN " _
                                & "agHRSTAFFDETAIL ON s3STAFF.STAFFID = agHRSTAFFDETAIL.sSTAFFID " _
                            & "WHERE     ((agHRSTAFFHOURS.iWEEK = (SELECT     TOP (1) DATEDIFF(week, ISNULL ((SELECT     TOP (1) dWEEKSTART " _
                                & "FROM         agHRSTAFFHOURS AS agHRSTAFFHOURS_2 " _
                                & "WHERE     (sSTAFFID = agHRSTAFFHOURS_3.sSTAFFID)), GETDATE()), GETDATE()) - (SELECT     TOP (1) iWEEK " _
                                & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC) * (DATEDIFF(week, " _
                                & "ISNULL(dWEEKSTART, GETDATE()), GETDATE()) / (SELECT     TOP (1) iWEEK " _
                                & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC)) + 1 AS FORMULA " _
                            & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_3 " _
                            & "WHERE      (sSTAFFID = s3STAFF.STAFFID))) AND (GETDATE() >= CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, GETDATE()) " _
                                & "+ '/' + DATENAME(year,  GETDATE()) + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "START) + ':' + " _
                                & "DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "START) + ':' + DATENAME(second,  " _
                                 & "agHRSTAFFHOURS.d" & myDay & "START) AS DATETIME))  AND (GETDATE() <= CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, " _
                                & "GETDATE()) + '/' + DATENAME(year,  GETDATE()) + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "FIN) + ':' + DATENAME(minute, " _
                                & "agHRSTAFFHOURS.d" & myDay & "FIN) + ':' + DATENAME(second,  agHRSTAFFHOURS.d" & myDay & "FIN) AS DATETIME)) ) OR " _
                            & " ((agHRSTAFFHOURS.iWEEK = (SELECT     TOP (1) DATEDIFF(week, ISNULL ((SELECT     TOP (1) dWEEKSTART " _
                                & "FROM         agHRSTAFFHOURS AS agHRSTAFFHOURS_2 " _
                                & "WHERE     (sSTAFFID = agHRSTAFFHOURS_3.sSTAFFID)), GETDATE()), GETDATE()) - (SELECT     TOP (1) iWEEK " _
                                & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC) * " _
                                & "(DATEDIFF(week, ISNULL(dWEEKSTART, GETDATE()), GETDATE()) / " _
                                & "(SELECT     TOP (1) iWEEK  FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_1 " _
                                    & "WHERE      (agHRSTAFFHOURS_3.sSTAFFID = sSTAFFID) ORDER BY SYSHRSTAFFHOURS DESC)) + 1 AS FORMULA " _
                                    & "FROM          agHRSTAFFHOURS AS agHRSTAFFHOURS_3 " _
                                    & "WHERE      (sSTAFFID = s3STAFF.STAFFID))) AND (GETDATE() < CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, " _
                                    & "GETDATE()) + '/' + DATENAME(year,  GETDATE()) + ' ' + DATENAME(hour, agHRSTAFFHOURS.d" & myDay & "START) + ':' + DATENAME(minute, " _
                                    & "agHRSTAFFHOURS.d" & myDay & "START) + ':' + DATENAME(second,  agHRSTAFFHOURS.d" & myDay & "START) AS DATETIME) OR GETDATE() > " _
                                    & "CAST(DATENAME(day, GETDATE()) + '/' + DATENAME(month, GETDATE()) + '/' + DATENAME(year, GETDATE()) + ' ' + DATENAME(hour,  " _
                                    & "agHRSTAFFHOURS.d" & myDay & "FIN) + ':' + DATENAME(minute, agHRSTAFFHOURS.d" & myDay & "FIN) + ':' + DATENAME(second, agHRSTAFFHOURS.d" & myDay & "FIN) AS DATETIME)) " _
                                    & "AND ((SELECT     TOP (1) bSTATUS " _
                                        & "FROM         agHRINOUT AS agHRINOUT_1 " _
                                        & "WHERE     (sSTAFFID = s3STAFF.STAFFID) ORDER BY SYSHRINOUT DESC) = 'IN') ) OR " _
                                    & " ( ((SELECT     TOP (1) bSTATUS " _
                                        & "FROM         agHRINOUT AS agHRINOUT_1 " _
                                        & "WHERE     (sSTAFFID = s3STAFF.STAFFID) ORDER BY SYSHRINOUT DESC) = 'IN') AND " _
                                    & "   agHRSTAFFHOURS.d" & myDay & "START IS NULL      ) " & sGroupFilt


            ' Runs on the shared OleDb connection held by myDad, so that connection must already
            ' be open.
            Dim myCmd As New OleDb.OleDbCommand(sStaffSelect, myDad.myOleConnection)
            myCmd.CommandType = CommandType.Text
            Dim myDr As OleDb.OleDbDataReader
            myDr = myCmd.ExecuteReader

            Dim dta As Byte()
            Dim imageToDisplay As Bitmap

            Dim tempImage As Bitmap
            Dim tempSign As String

            While myDr.Read

                ' IMAGE is the first matching s3STAFFIMAGES row. When there is none, the first
                ' image in ImageCollection1 is used as a placeholder.
                If myDr.Item("IMAGE") IsNot System.DBNull.Value Then
                    dta = myDr.Item("IMAGE")
                    Dim str As New System.IO.MemoryStream(dta)
                    Dim loadedImage As Image = Image.FromStream(str)
                    ' Image.FromStream needs its stream kept open for the life of the image.
                    ' Copying into a new Bitmap allows both the stream and the loaded image to be
                    ' released here.
                    imageToDisplay = New Bitmap(loadedImage)
                    loadedImage.Dispose()
                    str.Close()
                    str.Dispose()
                Else
                    imageToDisplay = New Bitmap(ImageCollection1.Images(0))
                End If

                ' Scales to 50 pixels high and keeps the aspect ratio; "/" is floating division. A
                ' 200x100 picture becomes 200*(50/100)=100 wide, so 100x50.
                tempImage = New Bitmap(imageToDisplay, CInt(imageToDisplay.Width * (50 / imageToDisplay.Height)), 50)
                imageToDisplay.Dispose()

                Dim newrow As DataRow = myAttendTable.NewRow

                newrow("Staff ID") = myDr.Item("STAFFID")

                ' The query already substitutes 'OUT' for a missing status; this keeps the same
                ' result if a null still arrives.
                If myDr.Item("STATUS") Is System.DBNull.Value Then
                    tempSign = "OUT"
                Else
                    tempSign = myDr.Item("STATUS")
                End If


                ' The colour copy is always kept. The displayed picture is in colour only for IN,
                ' and greyscale for OUT, AWAY or any other status.
                newrow("Staff Picture Colour") = tempImage

                If tempSign = "IN" Then
                    newrow("Staff Picture") = tempImage
                Else
                    newrow("Staff Picture") = ConvertToGrayscale(tempImage)
                End If

                newrow("Name") = myDr.Item("FORENAME") & " " & myDr.Item("SURNAME")
                newrow("Status") = tempSign

                If myDr.Item("TIME") IsNot System.DBNull.Value Then
                    newrow("Time") = myDr.Item("TIME")
                Else
                    newrow("Time") = Now
                End If

                ' Start and Finish stay DBNull when the staff member has no hours today. The
                ' caption drawing uses a null Start to tell that case apart.
                If myDr.Item("START") IsNot System.DBNull.Value Then newrow("Start") = myDr.Item("START")
                If myDr.Item("FINISH") IsNot System.DBNull.Value Then newrow("Finish") = myDr.Item("FINISH")

                newrow("Scheduled") = myDr.Item("SCHEDULED")
                newrow("Week") = myDr.Item("WEEK")

                ' An empty string means no absence record covers today's start. The caption
                ' drawing relies on "" to decide whether to insert an Unauthorised record.
                If myDr.Item("ATTENDANCE") IsNot System.DBNull.Value Then
                    newrow("Attendance") = myDr.Item("ATTENDANCE")
                Else
                    newrow("Attendance") = ""
                End If

                myAttendTable.Rows.Add(newrow)

            End While
            myDr.Close()
            myCmd.Dispose()

        Catch ex As Exception
            ' Rows added before the failure remain in the table.
            s3GBCode.cMsgBoxOK("OK", "There was an error populating the staff.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a staff member's first stored image through ADO. The image is written to a fixed file
    ''' name in the working directory and read back into a Bitmap. Returns Nothing when the staff
    ''' member has no image row.
    ''' </summary>
    Private Function GetStaffPic(ByVal StaffID As String) As System.Drawing.Image
        Dim myimageAdoRs As New ADODB.RecordsetClass
        Dim myAdoStream As New ADODB.Stream
        Dim myTempImage As System.Drawing.Image = Nothing

        ' Apostrophes in the ID are doubled so it stays inside the quoted literal.
        Dim strSQL As String = "SELECT a.*,b.* FROM s3STAFF a INNER JOIN s3STAFFIMAGES b ON a.SYSID=b.STAFFID where a.STAFFID='" & Replace(StaffID.ToString, "'", "''") & "'"
        myimageAdoRs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myimageAdoRs.RecordCount > 0 Then

            With myAdoStream
                .Type = ADODB.StreamTypeEnum.adTypeBinary 'Format as image.
                .Open()

                .Write(myimageAdoRs.Fields("IMAGE"))
                .SaveToFile("newtempPrint12345.jpg", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                .Close()
            End With
            myAdoStream = Nothing
            Dim myFileStream As New System.IO.FileStream("newtempPrint12345.jpg", IO.FileMode.Open, IO.FileAccess.Read)
            ' Copying into a new Bitmap lets the file stream be closed afterwards without
            ' invalidating the returned image.
            Using myTmpImage As Image = System.Drawing.Image.FromStream(myFileStream)
                myTempImage = New Bitmap(myTmpImage)
            End Using
            myFileStream.Close()

        End If
        myimageAdoRs.Close()

        Return (myTempImage)

    End Function

    ''' <summary>
    ''' Returns the first column of the first row for a query built by joining the three arguments
    ''' as given. The WHERE text is used verbatim, so callers must pass valid SQL, as UpdateMovement
    ''' does with "USERID=" plus a number.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        Dim sDataField As String = ""


        '===== BUILD SQL
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        ' Reuses the form-wide myExec command, replacing its text and connection on each call.
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection

        sDataField = CStr(myExec.ExecuteScalar)

        Return sDataField

    End Function

    ''' <summary>
    ''' Creates the attendance columns once, guarded by the column count, binds the grid and hides
    ''' helper columns. It must run before PopStaff, which fills rows by column name. Only Staff
    ''' Picture, Name, Status and Time stay visible on the cards.
    ''' </summary>
    Private Sub PopAttendtable()
        If myAttendTable.Columns.Count = 0 Then
            Dim i As Integer

            Dim colPicture As New DataColumn
            colPicture.ColumnName = "Staff Picture"
            colPicture.DataType = GetType(Image)
            colPicture.Caption = "Staff Picture"
            myAttendTable.Columns.Add(colPicture)

            Dim colPictureColour As New DataColumn
            colPictureColour.ColumnName = "Staff Picture Colour"
            colPictureColour.DataType = GetType(Image)
            colPictureColour.Caption = "Staff Picture Colour"
            myAttendTable.Columns.Add(colPictureColour)

            Dim colStaffID As New DataColumn
            colStaffID.ColumnName = "Staff ID"
            colStaffID.DataType = GetType(String)
            colStaffID.Caption = "Staff ID"
            myAttendTable.Columns.Add(colStaffID)

            Dim colName As New DataColumn
            colName.ColumnName = "Name"
            colName.DataType = GetType(String)
            colName.Caption = "Name"
            myAttendTable.Columns.Add(colName)

            Dim colStatus As New DataColumn
            colStatus.ColumnName = "Status"
            colStatus.DataType = GetType(String)
            colStatus.Caption = "Status"
            myAttendTable.Columns.Add(colStatus)

            Dim colTime As New DataColumn
            colTime.ColumnName = "Time"
            colTime.DataType = GetType(Date)
            colTime.Caption = "Time"
            myAttendTable.Columns.Add(colTime)

            Dim colWeek As New DataColumn
            colWeek.ColumnName = "Week"
            colWeek.DataType = GetType(Integer)
            colWeek.Caption = "Week"
            myAttendTable.Columns.Add(colWeek)

            Dim colStart As New DataColumn
            colStart.ColumnName = "Start"
            colStart.DataType = GetType(Date)
            colStart.Caption = "Start"
            myAttendTable.Columns.Add(colStart)

            Dim colFinish As New DataColumn
            colFinish.ColumnName = "Finish"
            colFinish.DataType = GetType(Date)
            colFinish.Caption = "Finish"
            myAttendTable.Columns.Add(colFinish)

            Dim colattendance As New DataColumn
            colattendance.ColumnName = "Attendance"
            colattendance.DataType = GetType(String)
            colattendance.Caption = "Attendance"
            myAttendTable.Columns.Add(colattendance)

            Dim colScheduled As New DataColumn
            colScheduled.ColumnName = "Scheduled"
            colScheduled.DataType = GetType(String)
            colScheduled.Caption = "Scheduled"
            myAttendTable.Columns.Add(colScheduled)

            ' Binding after the columns exist lets the view create one grid column per DataColumn,
            ' which the lines below look up by name.
            gridAttend.DataSource = myAttendTable

            gridviewAttend.Columns("Staff Picture").ColumnEdit = repoPic
            gridviewAttend.Columns("Week").Visible = False
            gridviewAttend.Columns("Start").Visible = False
            gridviewAttend.Columns("Finish").Visible = False
            gridviewAttend.Columns("Attendance").Visible = False
            gridviewAttend.Columns("Scheduled").Visible = False
            gridviewAttend.Columns("Staff ID").Visible = False
            gridviewAttend.Columns("Time").ColumnEdit = repoTime
            gridviewAttend.Columns("Staff Picture Colour").Visible = False

            ' No field can take focus, so the cards are display only.
            For i = 0 To gridviewAttend.Columns.Count - 1
                Dim col As DevExpress.XtraGrid.Columns.GridColumn
                col = gridviewAttend.Columns(i)
                col.OptionsColumn.AllowFocus = False
            Next
        End If
    End Sub

#End Region

#Region "     Events                              "

    ''' <summary>
    ''' Stops the timer so no reload fires after the form has closed.
    ''' </summary>
    Private Sub frmHRTimeAndAttendance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        timerSign.Stop()
    End Sub

    ''' <summary>
    ''' Reads agHRMAINT rows keyed by sTYPE and copies vVALUE into the matching interval field;
    ''' sTYPE values not listed are ignored. It then builds the table, loads it and starts the
    ''' timer.
    ''' </summary>
    Private Sub frmHRTimeAndAttendance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        mySQLString = "SELECT * FROM agHRMAINT"

        Dim rst As New ADODB.RecordsetClass
        rst.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If rst.RecordCount > 0 Then
            rst.MoveFirst()

            Dim myColumn As String

            While Not rst.EOF

                myColumn = rst.Fields("sTYPE").Value.ToString

                Select Case myColumn
                    Case "Auto Sign Out"
                        myRefreshTime = rst.Fields("vVALUE").Value
                    Case "Sign Period"
                        myLateAway = rst.Fields("vVALUE").Value
                    Case "Max Away Time"
                        myAwayMax = rst.Fields("vVALUE").Value
                End Select

                rst.MoveNext()
            End While
        End If

        rst.Close()

        ' A missing setting leaves the field at 0, which is replaced by a default here. A stored
        ' value of 0 therefore also ends up at the default.
        If myRefreshTime = 0 Then myRefreshTime = 10
        If myLateAway = 0 Then myLateAway = 15
        If myAwayMax = 0 Then myAwayMax = 15

        ' Order matters: columns first, then rows, then the timer that calls PopStaff again.
        PopAttendtable()
        PopStaff()

        ' Ticks every second, but timerSign_Tick reloads only at second 0 of minutes divisible by
        ' ten.
        timerSign.Interval = (1000)
        timerSign.Start()

    End Sub

    ''' <summary>
    ''' Shows the Status field of each card in bold.
    ''' </summary>
    Private Sub gridviewAttend_CustomDrawCardFieldValue(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles gridviewAttend.CustomDrawCardFieldValue
        If e.Column.Caption = "Status" Then
            e.Appearance.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
        End If
    End Sub

    ''' <summary>
    ''' Chooses each card's caption gradient from Status, Start, Time and Attendance. It also writes
    ''' to the database, and this runs on any repaint, not only on reload. Repeat inserts within one
    ''' load are prevented by removing the row or setting Attendance to "Unauthorised". Any
    ''' exception is swallowed and the caption is drawn the default way.
    ''' </summary>
    Private Sub gridviewAttend_CustomDrawCardCaption(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Card.CardCaptionCustomDrawEventArgs) Handles gridviewAttend.CustomDrawCardCaption
        Try
            Dim myBrush As System.Drawing.Brush = Nothing
            Dim myTop As Integer = 0
            Dim myRow As DataRow = gridviewAttend.GetDataRow(e.RowHandle)
            If myRow IsNot Nothing Then
                ' Green for IN with no schedule; gray for OUT before the grace limit or AWAY
                ' within the limit. Blue, yellow, brown or pink mark Holiday, Illness, Training or
                ' Maternity/Paternity. Red marks Unauthorised and any other OUT or overdue AWAY
                ' case.
                Select Case myRow.Item("Status").ToString
                    Case "IN"
                        If myRow.Item("Start") IsNot System.DBNull.Value Then
                            ' Both times are reduced to time of day and parsed back, so the date
                            ' is dropped and DateDiff counts hour boundaries crossed today. Signed
                            ' in at 07:00 with the time now 18:30 gives 11. With the default of
                            ' 10, that card is signed out.
                            If (DateDiff(DateInterval.Hour, CDate(Format(CDate(myRow.Item("Time")), "HH:mm:ss")), CDate(Format(Now, "HH:mm:ss"))) > myRefreshTime) Then
                                ' Writes an OUT movement stamped with the current time and an
                                ' MM/dd/yyyy date, keyed by s3GBCode.GetNewSeed. The staff ID is
                                ' supplied through the positional "?" parameter.
                                myExecString = "INSERT INTO agHRINOUT (SYSHRINOUT, sSTAFFID, bSTATUS, dTIME, dDATE) VALUES (" _
                                                & s3GBCode.GetNewSeed(myDad).ToString & ",?,'OUT','" _
                                                & Format(Now, "HH:mm:ss") & "','" _
                                                & Format(Now, "MM/dd/yyyy") & "')"

                                Dim myInsert As New OleDb.OleDbCommand(myExecString, myDad.myOleConnection)
                                myInsert.Parameters.AddWithValue("?", myRow.Item("Staff ID"))
                                myInsert.ExecuteNonQuery()

                                ' Removing the card stops later repaints from inserting again. The
                                ' row handle is used directly as the DataTable index, which
                                ' matches only while the view shows rows in table order.
                                myAttendTable.Rows.RemoveAt(e.RowHandle)

                            End If
                        Else
                            ' Signed in with no schedule today. A scheduled IN card within the
                            ' limit gets no brush and keeps the default caption.
                            myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Green, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                        End If
                    Case "OUT"
                        ' OUT, scheduled now, and no absence record yet, so lateness is checked
                        ' against the grace period.
                        If myRow.Item("Attendance") = "" And myRow.Item("Scheduled") = "TRUE" Then
                            ' Compares times of day only. With a start of 09:00 and a grace of 15:
                            ' at 09:20 the limit is 09:05, which is after 09:00, so the card is
                            ' recorded Unauthorised and shown red. At 09:10 the limit is 08:55, so
                            ' the card stays gray.
                            If CDate(Format(CDate(myRow.Item("Start")), "HH:mm:ss")) < (CDate(Format(Now.AddMinutes(-myLateAway), "HH:mm:ss"))) Then
                                ' The record spans today's scheduled start to today's scheduled
                                ' finish.
                                mySQLString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE) VALUES (" _
                                              & s3GBCode.GetNewSeed(myDad).ToString & ",?,'" _
                                              & Format(Now, "MM/dd/yyyy") & " " & Format(myRow.Item("Start"), "HH:mm:ss") & "','" _
                                              & Format(Now, "MM/dd/yyyy") & " " & Format(myRow.Item("Finish"), "HH:mm:ss") & "','Unauthorised')"

                                Dim myInsert As New OleDb.OleDbCommand(mySQLString, myDad.myOleConnection)
                                myInsert.Parameters.AddWithValue("?", gridviewAttend.GetDataRow(e.RowHandle)("Staff ID"))
                                myInsert.ExecuteNonQuery()

                                ' Updating the row in memory sends later repaints into the Else
                                ' branch, where "Unauthorised" falls to the red Case Else.
                                myRow.Item("Attendance") = "Unauthorised"

                                myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Red, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                            Else
                                myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Gray, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                            End If

                        Else
                            ' Reached when an attendance type already exists, or when the card is
                            ' not scheduled now.
                            Select Case myRow.Item("Attendance").ToString
                                Case "Holiday"
                                    myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Blue, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                                Case "Illness"
                                    myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Yellow, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                                Case "Training"
                                    myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Brown, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                                Case "Maternity/Paternity"
                                    myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Pink, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                                Case Else
                                    myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Red, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                            End Select
                        End If
                    Case "AWAY"
                        ' Same time-of-day hour count as the IN case. With a limit of 2, AWAY at
                        ' 11:40 and the time now 14:05 gives 3, so the card turns red.
                        If (DateDiff(DateInterval.Hour, CDate(Format(CDate(myRow.Item("Time")), "HH:mm:ss")), CDate(Format(Now, "HH:mm:ss"))) > myAwayMax) Then
                            If myRow.Item("Attendance").ToString = "" Then
                                ' The record spans the time of the AWAY movement to today's
                                ' finish. The Attendance check prevents a second insert for the
                                ' same card.
                                mySQLString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE) VALUES (" _
                                               & s3GBCode.GetNewSeed(myDad).ToString & ",?,'" _
                                               & Format(Now, "MM/dd/yyyy") & " " & Format(myRow.Item("Time"), "HH:mm:ss") & "','" _
                                               & Format(Now, "MM/dd/yyyy") & " " & Format(myRow.Item("Finish"), "HH:mm:ss") & "','Unauthorised')"

                                Dim myInsert As New OleDb.OleDbCommand(mySQLString, myDad.myOleConnection)
                                myInsert.Parameters.AddWithValue("?", gridviewAttend.GetDataRow(e.RowHandle)("Staff ID"))
                                myInsert.ExecuteNonQuery()

                                myRow.Item("Attendance") = "Unauthorised"
                            End If

                            ' Red whether the record was written now or on an earlier repaint.
                            myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Red, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)

                        Else

                            myBrush = e.Cache.GetGradientBrush(e.Bounds, System.Drawing.Color.Gray, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                        End If


                End Select
            End If
            ' With no brush, the caption is drawn by the grid as normal.
            If myBrush IsNot Nothing Then
                e.Graphics.FillRectangle(myBrush, e.Bounds)
                ' The caption text is redrawn over the gradient; Handled stops the grid's own
                ' drawing from covering it.
                e.Appearance.DrawString(e.Cache, gridviewAttend.GetCardCaption(e.RowHandle), e.Bounds)
                e.Handled = True
            End If
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads whichever tab becomes active. The date and time editors set here are only defaults
    ''' for the next filter. PopStaffMovements applies whatever myFilter holds, which
    ''' bttnFilter_Click resets to empty, so normally every movement is listed.
    ''' </summary>
    Private Sub tabAttend_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAttend.SelectedPageChanged
        Select Case e.Page.Text
            Case "Current Staff"
                PopStaff()
            Case "Staff Movements"
                ' The editors receive formatted strings: a window from five hours ago to now,
                ' today.
                timeeditFrom.EditValue = Format(Now.AddHours(-5), "HH:mm:ss")
                timeeditTo.EditValue = Format(Now, "HH:mm:ss")
                dateeditFrom.EditValue = Format(Now, "dd/MM/yyyy")
                dateeditTo.EditValue = Format(Now, "dd/MM/yyyy")
                PopMovementCombos()
                PopStaffMovements()
        End Select
    End Sub

#End Region

#Region "     Staff Movements                     "

    ''' <summary>
    ''' The right outer join keeps movements whose staff or department row is missing; the Name and
    ''' Department of those rows are then null. Parameters are added in myFilterParams order to
    ''' match each "?" in myFilter.
    ''' </summary>
    Private Sub PopStaffMovements()
        Try
            ' Set before the refill and cleared in Finally, so edit validation is suspended only
            ' while loading, even if loading fails.
            blnInOutLoading = True
            ' Clear keeps the columns, and Fill then adds the new rows to them.
            myMovementTable.Clear()
            Dim sSQL As String = "SELECT agHRINOUT.SYSHRINOUT, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, " _
                                & "agHRINOUT.sSTAFFID AS [Staff ID], agHRINOUT.bSTATUS AS Status, s3STAFFDEPARTMENTS.DEPARTMENT AS Department, " _
                                & "agHRINOUT.dTIME AS Time, agHRINOUT.dDATE AS Date, agHRINOUT.sMODIFIEDBY AS [Modified By]" _
                                & "FROM s3STAFFDEPARTMENTS INNER JOIN s3STAFF ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT " _
                                & "RIGHT OUTER JOIN agHRINOUT ON s3STAFF.STAFFID = agHRINOUT.sSTAFFID  " _
                                & "WHERE sSTAFFID IS NOT NULL " & myFilter

            Dim da As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            For Each myParam As Object In myFilterParams
                da.SelectCommand.Parameters.AddWithValue("?", myParam)
            Next
            da.Fill(myMovementTable)
            gridMovement.DataSource = myMovementTable

            ' Grid columns exist only after the first bind, so their setup is guarded. Fresh time
            ' and date editors are created on each load.
            If gridviewMovement.Columns.Count > 0 Then
                gridviewMovement.Columns("Staff ID").Visible = False
                gridviewMovement.Columns("SYSHRINOUT").Visible = False

                Dim repoItemTimeEdit As New RepositoryItemTimeEdit
                ' "T" is the long-time pattern and "d" the short-date pattern of the current
                ' culture.
                repoItemTimeEdit.Mask.EditMask = "T"
                repoItemTimeEdit.DisplayFormat.FormatString = "T"
                repoItemTimeEdit.EditFormat.FormatString = "T"
                repoItemTimeEdit.Mask.UseMaskAsDisplayFormat = True
                gridviewMovement.Columns("Time").ColumnEdit = repoItemTimeEdit

                Dim repoItemDateEdit As New RepositoryItemDateEdit
                repoItemDateEdit.Mask.EditMask = "d"
                repoItemDateEdit.DisplayFormat.FormatString = "d"
                repoItemDateEdit.EditFormat.FormatString = "d"
                repoItemDateEdit.Mask.UseMaskAsDisplayFormat = True
                gridviewMovement.Columns("Date").ColumnEdit = repoItemDateEdit

            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating Staff Movements", "Error", False, False)
        Finally
            blnInOutLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Refills the department and staff combos. arrStaffID is filled in step with comboStaff so
    ''' positions match. Each query has its own error handler, so a failed department lookup still
    ''' lets the staff list load.
    ''' </summary>
    Private Sub PopMovementCombos()
        Dim sSQL As String = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS"
        Dim rsttemp As New ADODB.RecordsetClass

        Try
            comboDepts.Properties.Items.Clear()
            comboStaff.Properties.Items.Clear()
            ' The same recordset object is reopened for the staff query after being closed.
            rsttemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsttemp.RecordCount > 0 Then
                rsttemp.MoveFirst()
                While Not rsttemp.EOF
                    comboDepts.Properties.Items.Add(rsttemp.Fields("DEPARTMENT").Value)
                    rsttemp.MoveNext()
                End While
            End If
            rsttemp.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Retrieving Staff Departments", "Error", False, False)
        End Try

        sSQL = "SELECT STAFFID, FORENAME + ' ' +  SURNAME AS [Name] FROM s3STAFF WHERE ENABLED= 'True'"

        Try
            ' Cleared together with comboStaff so item positions and IDs stay aligned.
            arrStaffID.Clear()
            rsttemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsttemp.RecordCount > 0 Then
                rsttemp.MoveFirst()
                While Not rsttemp.EOF
                    comboStaff.Properties.Items.Add(rsttemp.Fields("Name").Value)
                    arrStaffID.Add(rsttemp.Fields("STAFFID").Value)
                    rsttemp.MoveNext()
                End While

            End If
            rsttemp.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Retrieving Staff Information", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the range is not reversed; times are compared only when both dates are equal. It
    ''' then appends one clause per criterion that has a value, reloads, and resets the filter
    ''' state. Filters are therefore not cumulative across clicks.
    ''' </summary>
    Private Sub bttnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnFilter.Click


        If dateeditTo.EditValue < dateeditFrom.EditValue Then
            s3GBCode.cMsgBoxOK("OK", "Date To cannot be earlier than Date From", "Error", False, False)
            Exit Sub
        End If

        If dateeditTo.EditValue = dateeditFrom.EditValue And timeeditTo.EditValue < timeeditFrom.EditValue Then
            s3GBCode.cMsgBoxOK("OK", "Time To cannot be earlier than Time From", "Error", False, False)
            Exit Sub
        End If

        Try
            ' The staff ID is taken from arrStaffID at the combo's selected index. Parameters are
            ' added in clause order.
            If comboStaff.EditValue <> "" Then
                blnFilter = True
                myFilter = myFilter & "AND sSTAFFID =? "
                myFilterParams.Add(arrStaffID.Item(comboStaff.SelectedIndex))
            End If
            If comboDepts.EditValue <> "" Then
                blnFilter = True
                myFilter = myFilter & "AND s3STAFFDEPARTMENTS.DEPARTMENT =? "
                myFilterParams.Add(comboDepts.EditValue)
            End If

            ' The window is compared as text against dTIME + ' ' + dDATE, using a "HH:mm:ss
            ' MM/dd/yyyy" literal. This clause and the next are added whenever both editors hold
            ' values, which is normally the case.
            If timeeditTo.EditValue IsNot Nothing And dateeditTo.EditValue IsNot Nothing Then
                blnFilter = True
                myFilter = myFilter & "AND dTIME + ' ' + dDATE <='" & Format(CDate(timeeditTo.EditValue), "HH:mm:ss") & " " & Format(CDate(dateeditTo.EditValue), "MM/dd/yyyy") & "' "
            End If
            If timeeditFrom.EditValue IsNot Nothing And dateeditFrom.EditValue IsNot Nothing Then
                blnFilter = True
                myFilter = myFilter & "AND dTIME + ' ' + dDATE >='" & Format(CDate(timeeditFrom.EditValue), "HH:mm:ss") & " " & Format(CDate(dateeditFrom.EditValue), "MM/dd/yyyy") & "' "
            End If

            If comboStatus.EditValue <> "" Then
                blnFilter = True
                myFilter = myFilter & "AND bSTATUS =? "
                myFilterParams.Add(comboStatus.EditValue)
            End If

            ' Runs only if at least one clause was added, then clears the state so the next click
            ' starts fresh.
            If blnFilter = True Then
                PopStaffMovements()
                blnFilter = False
                myFilter = ""
                myFilterParams.Clear()
            End If


        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Filtering Staff Movements", "Error", False, False)
            ' Resets the state so a failed click leaves no partly built clause behind.
            blnFilter = False
            myFilter = ""
            myFilterParams.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Empties the combos, sets the window to the last hour, clears the filter and reloads. With
    ''' myFilter empty, every movement is listed.
    ''' </summary>
    Private Sub bttnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnClear.Click
        comboStaff.Text = ""
        comboDepts.Text = ""
        comboStatus.Text = ""

        ' From receives a formatted time string; the other editors receive DateTime values.
        timeeditFrom.EditValue = Format(Now.AddHours(-1), "HH:mm:ss")
        dateeditFrom.EditValue = Now
        timeeditTo.EditValue = Now
        dateeditTo.EditValue = Now
        myFilter = ""
        myFilterParams.Clear()
        PopStaffMovements()

    End Sub

    ''' <summary>
    ''' Validates a user edit to Time or Date against the nearest rows for the same staff member,
    ''' above and below in the current grid order. The value is saved only if it lies between them,
    ''' inclusive. Otherwise a message is shown and the grid is reloaded, which throws the edit
    ''' away.
    ''' </summary>
    Private Sub gridviewMovement_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridviewMovement.CellValueChanged

        Try
            If blnInOutLoading = False Then
                ' Nothing for a Date is its minimum value, used here as "not found". A neighbour
                ' holding exactly that value would also read as not found.
                Dim myBeforeDateTime As Date = Nothing
                Dim myAfterDateTime As Date

                iAloop = e.RowHandle - 1
                ' Walks upward and stops at the first row with the same Staff ID.
                While iAloop >= 0 And myBeforeDateTime = Nothing
                    If gridviewMovement.GetDataRow(iAloop).Item("Staff ID") = gridviewMovement.GetDataRow(e.RowHandle).Item("Staff ID") Then
                        ' Joins the Date and Time columns into one value through a dd/MM/yyyy
                        ' string that CDate parses with the current culture.
                        myBeforeDateTime = CDate(Format(CDate(gridviewMovement.GetDataRow(iAloop).Item("Date")), "dd/MM/yyyy") _
                                                 & " " & Format(CDate(gridviewMovement.GetDataRow(iAloop).Item("Time")), "HH:mm:ss"))
                    End If
                    iAloop -= 1
                End While

                ' Walks downward the same way for the next row of the same staff member.
                iAloop = e.RowHandle + 1
                myAfterDateTime = Nothing
                While iAloop < gridviewMovement.RowCount And myAfterDateTime = Nothing
                    If gridviewMovement.GetDataRow(iAloop).Item("Staff ID") = gridviewMovement.GetDataRow(e.RowHandle).Item("Staff ID") Then
                        myAfterDateTime = CDate(Format(CDate(gridviewMovement.GetDataRow(iAloop).Item("Date")), "dd/MM/yyyy") _
                                                 & " " & Format(CDate(gridviewMovement.GetDataRow(iAloop).Item("Time")), "HH:mm:ss"))
                    End If
                    iAloop += 1
                End While


                'Check Before
                If myBeforeDateTime <> Nothing Then
                    ' Both neighbours exist. With 09:00 above and 12:00 below, an edit to 10:15 is
                    ' saved, while 12:30 is rejected.
                    If myAfterDateTime <> Nothing Then
                        If CDate(Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Date")), "dd/MM/yyyy") _
                                             & " " & Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Time")), "HH:mm:ss")) >= _
                                             myBeforeDateTime Then
                            If CDate(Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Date")), "dd/MM/yyyy") _
                                               & " " & Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Time")), "HH:mm:ss")) <= _
                                               myAfterDateTime Then
                                UpdateMovement(e.RowHandle)


                            Else
                                s3GBCode.cMsgBoxOK("OK", "Cannot Modify To A Time After A Later Sign In/Out", "Error", False, False)
                                ' Reloading refetches the stored values, discarding the edit that
                                ' was refused.
                                PopStaffMovements()
                            End If


                        Else
                            s3GBCode.cMsgBoxOK("OK", "Cannot Modify To A Time Before A Previous Sign In/Out", "Error", False, False)
                            PopStaffMovements()
                        End If
                    Else
                        ' Only an earlier row exists, so just the lower bound applies.
                        If CDate(Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Date")), "dd/MM/yyyy") _
                                             & " " & Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Time")), "HH:mm:ss")) >= _
                                             myBeforeDateTime Then
                            UpdateMovement(e.RowHandle)
                        Else
                            s3GBCode.cMsgBoxOK("OK", "Cannot Modify To A Time Before A Previous Sign In/Out", "Error", False, False)
                            PopStaffMovements()
                        End If

                    End If
                Else
                    ' Only a later row exists, so just the upper bound applies.
                    If myAfterDateTime <> Nothing Then
                        If CDate(Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Date")), "dd/MM/yyyy") _
                                              & " " & Format(CDate(gridviewMovement.GetDataRow(e.RowHandle).Item("Time")), "HH:mm:ss")) <= _
                                              myAfterDateTime Then
                            UpdateMovement(e.RowHandle)
                        Else
                            s3GBCode.cMsgBoxOK("OK", "Cannot Modify To A Time After A Later Sign In/Out", "Error", False, False)
                            PopStaffMovements()
                        End If
                    Else
                        ' No other rows for this staff member, so the edit is saved without a
                        ' check.
                        UpdateMovement(e.RowHandle)
                    End If
                End If


            End If


        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Modifying The Staff Movement Information", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the current user's name with two GetDataField calls. It then writes the row's Time
    ''' (HH:mm:ss), Date (MM/dd/yyyy) and the modifier to the agHRINOUT record with the same
    ''' SYSHRINOUT. Finally it shows the modifier in the grid without a reload.
    ''' </summary>
    Private Sub UpdateMovement(ByVal RowHandle As Integer)
        Dim myFullName As String = GetDataField("s3STAFF", "FORENAME", "USERID=" & myDad.UserId.ToString) _
                                    & " " & GetDataField("s3STAFF", "SURNAME", "USERID=" & myDad.UserId.ToString)

        myExecString = "UPDATE agHRINOUT SET sMODIFIEDBY=?" _
                        & ", dTIME='" & Format(gridviewMovement.GetDataRow(RowHandle).Item("Time"), "HH:mm:ss") _
                        & "', dDATE='" & Format(gridviewMovement.GetDataRow(RowHandle).Item("Date"), "MM/dd/yyyy") _
                        & "' WHERE SYSHRINOUT=" & gridviewMovement.GetDataRow(RowHandle).Item("SYSHRINOUT").ToString

        Dim myUpdate As New OleDb.OleDbCommand(myExecString, myDad.myOleConnection)
        ' The modifier's name is the only positional parameter; time, date and key are already in
        ' the SQL text.
        myUpdate.Parameters.AddWithValue("?", myFullName)
        myUpdate.ExecuteNonQuery()

        gridviewMovement.GetDataRow(RowHandle).Item("Modified By") = myFullName

    End Sub

    ''' <summary>
    ''' Only Time and Date can be edited. Focusing any other column turns editing off for the whole
    ''' view.
    ''' </summary>
    Private Sub gridviewMovement_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewMovement.FocusedColumnChanged
        If e.FocusedColumn.Caption = "Time" Or e.FocusedColumn.Caption = "Date" Then
            gridviewMovement.OptionsBehavior.Editable = True
        Else
            gridviewMovement.OptionsBehavior.Editable = False
        End If
    End Sub

#End Region

#Region "     Help                                "

    ''' <summary>
    ''' Mouse-hover help handler. It uses the sender's text as the title, falling back to "Help"
    ''' when that fails or is empty, and passes the form and control names to s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sHelpText As String
        Try
            ' Late-bound access; the Catch covers a sender without a readable text member.
            sHelpText = sender.text
        Catch ex As Exception
            sHelpText = "Help"
        End Try

        If sHelpText = "" Then sHelpText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHelpText, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into a child's controls first, then attaches DoHelp to that child, so nested
    ''' controls at every depth get the handler. The form itself does not, and a second call would
    ''' attach each handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each child As Control In ParentCont.Controls
            If child.Controls.Count > 0 Then
                ItterateControls(child)
            End If

            Try
                AddHandler child.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub

    ''' <summary>
    ''' A second handler on the same Load event that wires up the hover help for every control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub

#End Region


    ''' <summary>
    ''' Reloads the attendance board when the clock reads second 0 of a minute divisible by ten,
    ''' such as 14:20:00 but not 14:25:00.
    ''' </summary>
    Private Sub timerSign_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerSign.Tick
        If Now.Minute Mod 10 = 0 And Now.Second = 0 Then PopStaff()
    End Sub

End Class
