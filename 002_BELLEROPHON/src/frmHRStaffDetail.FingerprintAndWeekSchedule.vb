' Code for a staff detail form covering fingerprint enrolment, login card printing, attendance and
' emergency phone editing, leave dates, the staff photo and weekly work schedules. A fingerprint
' is taken in two clicks of one button: the first opens the reader, reader events then draw each
' image and extract a template into arrTempSignIn, and the second click writes that template into
' the agHRPRINT column picked by the focused grid row. Week schedules live in the ArrayLists
' arrStaffSched and arrTemplate, whose positions line up with comboWeek's items, and
' GetTimesFromArray copies one WorkWeek into the day check boxes and time edits. Most database
' steps share the form's myExec command, mySQLString and the myDad connections, keyed by
' myStaffID.
#Region "Imports..."
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.File
Imports System.String
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Math
Imports System.Drawing.Printing
Imports System.Diagnostics.Process
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler.iCalendar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Runtime.InteropServices.Marshal
#End Region
Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Finger Print"
    ''' <summary>
    ''' The button caption stores which of two steps comes next. "New Print" opens the reader and
    ''' capture so ImageAcquired can fill arrTempSignIn; the save caption writes the most recent
    ''' template and closes the reader again. If saving throws, the reader stays open and the
    ''' caption stays on save, so the user can try again.
    ''' </summary>
    Private Sub bttnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnInsert.Click
        Dim myFinger As String
        Select Case bttnInsert.Text
            Case "New Print"
                myReader.Initialize()
                myReader.CapInitialize()
                bttnCancelPrint.Visible = True
                bttnInsert.Text = "Save Print To Selected Finger"
            Case "Save Print To Selected Finger"
                Try
                    myFinger = ""
                    ' Grid row handles 0 to 4 pick the finger column, so focused row 2 writes
                    ' iMIDDLE. Any other handle leaves myFinger empty; the query that
                    ' InsertTemplate builds then names no column, and InsertTemplate shows its own
                    ' save error.
                    Select Case gridviewPrint.FocusedRowHandle
                        Case 0
                            myFinger = "iTHUMB"
                        Case 1
                            myFinger = "iINDEX"
                        Case 2
                            myFinger = "iMIDDLE"
                        Case 3
                            myFinger = "iRING"
                        Case 4
                            myFinger = "iLITTLE"
                    End Select
                    'Need to check if the ID exists in the agHRPRINT Table. If Not, create it.
                    mySQLString = "SELECT TOP 1 sSTAFFID FROM agHRPRINT WHERE sSTAFFID='" & Strings.Replace(myStaffID, "'", "''") & "'"
                    myExec.Connection = myDad.myOleConnection
                    myExec.CommandText = mySQLString
                    ' ExecuteScalar returns Nothing when the staff member has no agHRPRINT row.
                    ' InsertTemplate can update an existing row but cannot create one, so the row
                    ' is created here first with a fresh key from GetNewSeed.
                    If myExec.ExecuteScalar Is Nothing Then
                        Dim mySeed As Long
                        mySeed = s3GBCode.GetNewSeed(myDad)
                        mySQLString = "INSERT INTO agHRPRINT (SYSHRPRINT,sSTAFFID) VALUES (" & mySeed.ToString & ",'" & Strings.Replace(myStaffID, "'", "''") & "')"
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    End If
                    ' The template's full array length is passed as the byte count. Because the
                    ' parameter is a Short, a length above 32767 would throw an overflow at this
                    ' call, and the Catch below would report it.
                    InsertTemplate(myFinger, arrTempSignIn, myStaffID, arrTempSignIn.Length)
                    ' The capture layer is closed before the reader, in the same order the cancel
                    ' button uses, and the caption goes back so the next click starts a new
                    ' capture.
                    myReader.CapFinalize()
                    myReader.Finalize()
                    bttnCancelPrint.Visible = False
                    bttnInsert.Text = "New Print"
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "There Was An Error Saving The Fingerprint", "Error")
                End Try
                ' The print grid is reloaded after both success and failure, so it shows what the
                ' database actually holds.
                PopPrints()
        End Select
    End Sub

    ''' <summary>
    ''' Runs for every image the reader acquires. The raw image is drawn through a screen device
    ''' context into myPrint and scaled to the picture box. The template is then extracted into
    ''' arrTempSignIn, so a later save uses the most recent image.
    ''' </summary>
    Private Sub myReader_ImageAcquired(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_ImageAcquiredEvent) Handles myReader.ImageAcquired
        'APPLY HELPER FUNCTION
        Dim iDC As Integer = GetDC(0)
        myReader.CapRawImageToHandle(e.rawImage, e.width, e.height, iDC, myPrint)
        'convert to Bitmap and show it.
        Dim myBmp As Bitmap
        myBmp = New Bitmap(myPrint, picPrint.Width, picPrint.Height)
        ' The new bitmap is assigned before the old one is disposed, so the picture box never
        ' points at a disposed image. Each new image replaces the last one without leaving the
        ' previous bitmap undisposed.
        Dim oldImage As Image = picPrint.Image
        picPrint.Image = myBmp
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picPrint.Update()
        ' Releases the screen DC taken by GetDC(0) at the top of the handler.
        ReleaseDC(0, iDC)
        myReader.Extract(e.rawImage, e.width, e.height, e.res, arrTempSignIn, arrTempSignIn.Length, 0)
    End Sub

    ''' <summary>
    ''' Copies the first size bytes of the template, turns them into a string of one character per
    ''' byte, and stores it in the column named by Field on the staff member's agHRPRINT row. It
    ''' uses an updatable keyset recordset and only changes a row that already exists. Errors are
    ''' reported here and not rethrown, so the caller still goes on to close the reader.
    ''' </summary>
    Private Sub InsertTemplate(ByVal Field As String, ByVal myTemp As Object, ByVal staffID As String, ByVal size As Short)
        Dim myLen As Short
        Try
            ' Visual Basic array bounds are inclusive, so an upper bound of size - 1 gives mByte
            ' exactly size bytes, all of which are copied and converted below.
            Dim mByte(size - 1) As Byte
            Array.Copy(myTemp, mByte, size)

            Dim mTempString As String = ByteToString(mByte)

            myLen = mTempString.Length

            Dim myOr As New ADODB.Recordset
            Dim sql As String = ""
            sql = "SELECT " & Field & " FROM agHRPRINT where sSTAFFID='" & staffID.ToString.Replace("'", "''") & "';"

            myOr.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' A keyset cursor fills RecordCount, so zero here means the staff row is missing. When
            ' there are several rows, the update goes to the recordset's current row, which is the
            ' first one.
            If myOr.RecordCount > 0 Then
                myOr.Fields(Field).Value = mTempString
                myOr.Update()
            Else
                s3GBCode.cMsgBoxOK("Ok", "Nowhere to Put the File.", "Error")
            End If
            myOr.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Saving the File.", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each byte b becomes Chr(b), so the string has as many characters as there are bytes: bytes
    ''' 65 and 66 give "AB", and an empty array gives "". Chr maps values of 128 and above through
    ''' the system's ANSI code page.
    ''' </summary>
    Private Function ByteToString(myBytes() As Byte) As String
        Dim strLen As Integer = myBytes.Length
        Dim i As Integer = 0
        Dim myString As String = ""

        For i = 0 To strLen - 1
            myString = myString & Chr(myBytes(i))
        Next

        Return myString
    End Function

    ''' <summary>
    ''' Closes the capture and the reader without saving and resets the button to start a new print.
    ''' arrTempSignIn keeps whatever template was extracted last.
    ''' </summary>
    Private Sub bttnCancelPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancelPrint.Click
        myReader.CapFinalize()
        myReader.Finalize()
        bttnInsert.Text = "New Print"
        bttnCancelPrint.Visible = False
    End Sub

    ''' <summary>
    ''' Capture is started and stopped per sensor, using the sensor id carried by the plug and
    ''' unplug events.
    ''' </summary>
    Private Sub myReader_SensorPlug(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorPlugEvent) Handles myReader.SensorPlug
        myReader.CapStartCapture(e.idSensor)

    End Sub

    Private Sub myReader_SensorUnplug(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorUnplugEvent) Handles myReader.SensorUnplug
        myReader.CapStopCapture(e.idSensor)
    End Sub

#End Region

#Region "Login Card"
    ''' <summary>
    ''' Prints one staff member's login card. The report is restricted to the staff row by a
    ''' selection formula built from its SYSID: SYSID 42 gives "{s3STAFF.SYSID} =42". The formula is
    ''' set on both the report document and the viewer control. If no s3STAFF row matches,
    ''' ExecuteScalar returns Nothing, the ToString call throws, and the Catch reports a print
    ''' error.
    ''' </summary>
    Private Sub bttnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnBarcode.Click
        Try
            ' This guards against a second print while one runs. Both the success path and the
            ' Catch enable the button again.
            bttnBarcode.Enabled = False
            Dim crRPT As New ReportDocument
            crRPT.Load("\\reportserver.example\Reports\StaffLoginCard.rpt", OpenReportMethod.OpenReportByDefault)
            Dim myViewer As New frmCRView
            ' An empty cnstDOCPRINTER keeps the report's own printer setting.
            If cnstDOCPRINTER <> "" Then
                crRPT.PrintOptions.PrinterName = cnstDOCPRINTER
            End If
            myViewer.crRPT.ReportSource = crRPT
            myViewer.crRPT.Zoom(1)
            mySQLString = "SELECT SYSID FROM s3STAFF WHERE STAFFID='" & Strings.Replace(myStaffID, "'", "''") & "'"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            Dim mySelection As String
            mySelection = "{s3STAFF.SYSID} =" & myExec.ExecuteScalar.ToString
            crRPT.RecordSelectionFormula = mySelection
            myViewer.crRPT.SelectionFormula = mySelection
            myViewer.crRPT.RefreshReport()
            ' Prints one collated copy. Start and end pages of zero ask for every page.
            crRPT.PrintToPrinter(1, True, 0, 0)
            bttnBarcode.Enabled = True
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Printing The Sign-In Barcode", "Error")
            bttnBarcode.Enabled = True
        End Try
    End Sub


#End Region

#Region "Control Top Visible"
    ''' <summary>
    ''' The attendance grid is enabled exactly when scrollEdit is hidden.
    ''' </summary>
    Private Sub scrollEdit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrollEdit.VisibleChanged
        If scrollEdit.Visible Then
            gridStaffAttendance.Enabled = False
        Else
            gridStaffAttendance.Enabled = True
        End If
    End Sub
#End Region

#Region "Remove Addition from Gridviewer"
    ''' <summary>
    ''' Deletes the focused attendance entry from the database by its SYSID. The grid's bound table
    ''' is not changed here. With no focused row, GetDataRow returns Nothing, dr.Item throws, and
    ''' the error message is shown.
    ''' </summary>
    Private Sub bttnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemove.Click
        Try
            Dim dr As DataRow = gridviewStaffAttendance.GetDataRow(gridviewStaffAttendance.FocusedRowHandle)
            mySQLString = "DELETE FROM agHRSTAFFATTENDANCE WHERE SYSHRSTAFFATTENDANCE=" & dr.Item("SYSID").ToString
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error Removing Selected Item", "Error")
        End Try
    End Sub
#End Region

#Region "Payroll"

#End Region

#Region "StaffVault"

    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radiogroupRate.SelectedIndexChanged

    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radiogroupEmpType.SelectedIndexChanged

    End Sub

    Private Sub XtraScrollableControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraScrollableControl1.Click

    End Sub

    Private Sub PanelControl3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl3.Paint

    End Sub

#Region "Leave"
    ''' <summary>
    ''' radioDay is shown only when the start and end fall on the same calendar day; the time of day
    ''' is ignored through .Date.
    ''' </summary>
    Private Sub comboDateStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDateStart.EditValueChanged
        If CDate(comboDateStart.EditValue).Date = CDate(comboDateEnd.EditValue).Date Then
            radioDay.Visible = True
        Else
            radioDay.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same test as the start-date handler, so changing either date updates radioDay.
    ''' </summary>
    Private Sub comboDateEnd_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDateEnd.EditValueChanged
        If CDate(comboDateStart.EditValue).Date = CDate(comboDateEnd.EditValue).Date Then
            radioDay.Visible = True
        Else
            radioDay.Visible = False
        End If

    End Sub
#End Region

#Region "Contact"
    Private Sub bttnRemovePhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemovePhone.Click
        ' The focused grid row is mapped back to its table row, so sorting or filtering the grid
        ' does not change which row is removed.
        gridviewEPhone.GetDataRow(gridviewEPhone.FocusedRowHandle).Delete()
        ' Delete marks an existing row as Deleted, or removes a row added since the last
        ' AcceptChanges. The flag records that the phone table now differs from what was loaded.
        blnEPhoneChanged = True
    End Sub

    Private Sub gridviewEPhone_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridviewEPhone.CellValueChanged
        blnEPhoneChanged = True
    End Sub

    ''' <summary>
    ''' A phone cell can be edited only while it is empty: once a cell holds a value, focusing it
    ''' locks the grid. The checks skip negative row handles and hidden columns, so special rows and
    ''' hidden columns never change the setting.
    ''' </summary>
    Private Sub gridviewEPhone_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewEPhone.FocusedColumnChanged
        If gridviewEPhone.FocusedColumn Is Nothing = False Then
            If gridviewEPhone.FocusedRowHandle >= 0 And gridviewEPhone.FocusedColumn.VisibleIndex >= 0 Then
                If FixNull(gridviewEPhone.GetDataRow(gridviewEPhone.FocusedRowHandle).Item(e.FocusedColumn.ColumnHandle)) = "" Then
                    gridviewEPhone.OptionsBehavior.Editable = True
                Else
                    gridviewEPhone.OptionsBehavior.Editable = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same empty-cell rule when the row changes, reading the newly focused row from e
    ''' with the current column.
    ''' </summary>
    Private Sub gridviewEPhone_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewEPhone.FocusedRowChanged
        If gridviewEPhone.FocusedColumn Is Nothing = False Then
            If gridviewEPhone.FocusedRowHandle >= 0 And gridviewEPhone.FocusedColumn.VisibleIndex >= 0 Then
                If FixNull(gridviewEPhone.GetDataRow(e.FocusedRowHandle).Item(gridviewEPhone.FocusedColumn.ColumnHandle)) = "" Then
                    gridviewEPhone.OptionsBehavior.Editable = True
                Else
                    gridviewEPhone.OptionsBehavior.Editable = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a phone row with a new key from GetNewSeed, the current staff id and a blank
    ''' description. Cells left blank pass the empty-cell test in the focus handlers, so they can be
    ''' typed into.
    ''' </summary>
    Private Sub bttnAddPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddPhone.Click
        Dim dr As DataRow
        dr = myPhoneTable.NewRow()
        dr.Item("SYSHRSTAFFECONT") = s3GBCode.GetNewSeed(myDad)
        dr.Item("sSTAFFID") = myStaffID.ToString
        dr.Item("sDESC") = ""
        myPhoneTable.Rows.Add(dr)
        blnEPhoneChanged = True
    End Sub
#End Region

#Region "Pension"
    Private Sub txtStartDate_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartDate.EditValueChanged
        ' Edits made while blnLoading is set come from the code filling the form, so they do not
        ' count as a changed start date.
        If blnLoading = False Then
            blnStartDateChanged = True
        End If

    End Sub

#End Region

#Region "Staff Info"
    Private Sub bttnOpenPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnOpenPic.Click

        ' The photo is handled in FileOk, which fires only when the user confirms a file.
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the chosen file as the staff photo. The staff member's numeric SYSID is looked up, an
    ''' s3STAFFIMAGES row is found or created for it, PutFileIntoDB writes the file into that row's
    ''' IMAGE column, and PopStaffInfo reloads the form.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim myFile As String = OpenFileDialog1.FileName
        Dim mySeed As Long
        Dim myStaffSeed As Long
        myStaffSeed = GetDataField("s3STAFF", "SYSID", "STAFFID='" & myStaffID.ToString.Replace("'", "''") & "'")
        mySQLString = "SELECT SYSID FROM s3STAFFIMAGES WHERE STAFFID=" & myStaffSeed.ToString
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        mySeed = myExec.ExecuteScalar()
        ' When no image row exists, ExecuteScalar returns Nothing, which becomes 0 in a Long.
        ' Either test then sends the code on to create a new row with a new seed.
        If mySeed = 0 Or mySeed = Nothing Then
            mySeed = s3GBCode.GetNewSeed(myDad)
            mySQLString = "INSERT INTO s3STAFFIMAGES (SYSID, STAFFID) VALUES (" & mySeed.ToString & "," & myStaffSeed.ToString & ")"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
        End If
        s3GBCode.PutFileIntoDB("IMAGE", "s3STAFFIMAGES", "SYSID=" & mySeed.ToString, myFile, myDad)
        PopStaffInfo()
    End Sub
#End Region

#Region "Schedule"
    ''' <summary>
    ''' A selected index i loads week i + 1 from whichever list matches the visible panel: templates
    ''' when pnlSchedTemplate is shown, otherwise the staff member's weeks, whose day boxes are also
    ''' enabled. With no selection (index -1), every day box is cleared and disabled, and
    ''' RefreshTimeEdits runs.
    ''' </summary>
    Private Sub comboWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboWeek.SelectedIndexChanged
        If comboWeek.SelectedIndex >= 0 Then
            If pnlSchedTemplate.Visible Then
                ' GetTimesFromArray expects a 1-based week and subtracts one, so SelectedIndex 0
                ' reads myArray(0).
                GetTimesFromArray(arrTemplate, comboWeek.SelectedIndex + 1)
            Else
                chkMonday.Enabled = True
                chkTuesday.Enabled = True
                chkWednesday.Enabled = True
                chkThursday.Enabled = True
                chkFriday.Enabled = True
                chkSaturday.Enabled = True
                chkSunday.Enabled = True
                GetTimesFromArray(arrStaffSched, comboWeek.SelectedIndex + 1)
            End If
        Else
            chkMonday.Checked = False
            chkMonday.Enabled = False
            chkTuesday.Checked = False
            chkTuesday.Enabled = False
            chkWednesday.Checked = False
            chkWednesday.Enabled = False
            chkThursday.Checked = False
            chkThursday.Enabled = False
            chkFriday.Checked = False
            chkFriday.Enabled = False
            chkSaturday.Checked = False
            chkSaturday.Enabled = False
            chkSunday.Checked = False
            chkSunday.Enabled = False
            RefreshTimeEdits()

        End If

    End Sub

    Private Sub comboWeek_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboWeek.SelectedValueChanged

    End Sub


    ''' <summary>
    ''' Copies one WorkWeek into the form. A worked day sets its check box and six times; a day off
    ''' clears the box and sets all six times to midnight. blnLoading is held True throughout and
    ''' reset in Finally, even after an exception, so handlers that test it can tell these are
    ''' code-made changes. Exceptions are swallowed, so a week number past the end of the list can
    ''' leave the controls partly filled.
    ''' </summary>
    Private Sub GetTimesFromArray(ByVal myArray As ArrayList, ByVal iWeek As Integer)
        Try
            blnLoading = True
            Dim dayWeek As WorkWeek = myArray(iWeek - 1)
            With dayWeek
                If .bMon Then
                    chkMonday.Checked = True
                    timeStartMonday.Time = .MonStart
                    timeLunchStartMonday.Time = .MonLunchStart
                    timeLunchFinMonday.Time = .MonLunchFin
                    timeFinMonday.Time = .MonFin
                    timeFlexStartMonday.Time = .MonFlexStart
                    timeFlexFinMonday.Time = .MonFlexFin
                Else
                    chkMonday.Checked = False
                    timeStartMonday.Time = CDate("00:00:00")
                    timeLunchStartMonday.Time = CDate("00:00:00")
                    timeLunchFinMonday.Time = CDate("00:00:00")
                    timeFinMonday.Time = CDate("00:00:00")
                    timeFlexStartMonday.Time = CDate("00:00:00")
                    timeFlexFinMonday.Time = CDate("00:00:00")
                End If
                If .bTue Then
                    chkTuesday.Checked = True
                    timeStartTuesday.Time = .TueStart
                    timeLunchStartTuesday.Time = .TueLunchStart
                    timeLunchFinTuesday.Time = .TueLunchFin
                    timeFinTuesday.Time = .TueFin
                    timeFlexStartTuesday.Time = .TueFlexStart
                    timeFlexFinTuesday.Time = .TueFlexFin
                Else
                    chkTuesday.Checked = False
                    timeStartTuesday.Time = CDate("00:00:00")
                    timeLunchStartTuesday.Time = CDate("00:00:00")
                    timeLunchFinTuesday.Time = CDate("00:00:00")
                    timeFinTuesday.Time = CDate("00:00:00")
                    timeFlexStartTuesday.Time = CDate("00:00:00")
                    timeFlexFinTuesday.Time = CDate("00:00:00")
                End If
                If .bWed Then
                    chkWednesday.Checked = True
                    timeStartWednesday.Time = .WedStart
                    timeLunchStartWednesday.Time = .WedLunchStart
                    timeLunchFinWednesday.Time = .WedLunchFin
                    timeFinWednesday.Time = .WedFin
                    timeFlexStartWednesday.Time = .WedFlexStart
                    timeFlexFinWednesday.Time = .WedFlexFin
                Else
                    chkWednesday.Checked = False
                    timeStartWednesday.Time = CDate("00:00:00")
                    timeLunchStartWednesday.Time = CDate("00:00:00")
                    timeLunchFinWednesday.Time = CDate("00:00:00")
                    timeFinWednesday.Time = CDate("00:00:00")
                    timeFlexStartWednesday.Time = CDate("00:00:00")
                    timeFlexFinWednesday.Time = CDate("00:00:00")
                End If
                If .bThurs Then
                    chkThursday.Checked = True
                    timeStartThursday.Time = .ThursStart
                    timeLunchStartThursday.Time = .ThursLunchStart
                    timeLunchFinThursday.Time = .ThursLunchFin
                    timeFinThursday.Time = .ThursFin
                    timeFlexStartThursday.Time = .ThursFlexStart
                    timeFlexFinThursday.Time = .ThursFlexFin
                Else
                    chkThursday.Checked = False
                    timeStartThursday.Time = CDate("00:00:00")
                    timeLunchStartThursday.Time = CDate("00:00:00")
                    timeLunchFinThursday.Time = CDate("00:00:00")
                    timeFinThursday.Time = CDate("00:00:00")
                    timeFlexStartThursday.Time = CDate("00:00:00")
                    timeFlexFinThursday.Time = CDate("00:00:00")
                End If
                If .bFri Then
                    chkFriday.Checked = True
                    timeStartFriday.Time = .FriStart
                    timeLunchStartFriday.Time = .FriLunchStart
                    timeLunchFinFriday.Time = .FriLunchFin
                    timeFinFriday.Time = .FriFin
                    timeFlexStartFriday.Time = .FriFlexStart
                    timeFlexFinFriday.Time = .FriFlexFin
                Else
                    chkFriday.Checked = False
                    timeStartFriday.Time = CDate("00:00:00")
                    timeLunchStartFriday.Time = CDate("00:00:00")
                    timeLunchFinFriday.Time = CDate("00:00:00")
                    timeFinFriday.Time = CDate("00:00:00")
                    timeFlexStartFriday.Time = CDate("00:00:00")
                    timeFlexFinFriday.Time = CDate("00:00:00")
                End If


                If .bSat Then
                    chkSaturday.Checked = True
                    timeStartSaturday.Time = .SatStart
                    timeLunchStartSaturday.Time = .SatLunchStart
                    timeLunchFinSaturday.Time = .SatLunchFin
                    timeFinSaturday.Time = .SatFin
                    timeFlexStartSaturday.Time = .SatFlexStart
                    timeFlexFinSaturday.Time = .SatFlexFin
                Else
                    chkSaturday.Checked = False
                    timeStartSaturday.Time = CDate("00:00:00")
                    timeLunchStartSaturday.Time = CDate("00:00:00")
                    timeLunchFinSaturday.Time = CDate("00:00:00")
                    timeFinSaturday.Time = CDate("00:00:00")
                    timeFlexStartSaturday.Time = CDate("00:00:00")
                    timeFlexFinSaturday.Time = CDate("00:00:00")
                End If


                If .bSun Then
                    chkSunday.Checked = True
                    timeStartSunday.Time = .SunStart
                    timeLunchStartSunday.Time = .SunLunchStart
                    timeLunchFinSunday.Time = .SunLunchFin
                    timeFinSunday.Time = .SunFin
                    timeFlexStartSunday.Time = .SunFlexStart
                    timeFlexFinSunday.Time = .SunFlexFin
                Else
                    chkSunday.Checked = False
                    timeStartSunday.Time = CDate("00:00:00")
                    timeLunchStartSunday.Time = CDate("00:00:00")
                    timeLunchFinSunday.Time = CDate("00:00:00")
                    timeFinSunday.Time = CDate("00:00:00")
                    timeFlexStartSunday.Time = CDate("00:00:00")
                    timeFlexFinSunday.Time = CDate("00:00:00")
                End If
            End With
        Catch ex As Exception
        Finally
            blnLoading = False
        End Try

    End Sub
    ''' <summary>
    ''' The combo item is labelled Count + 1, and a blank WorkWeek is added so list position i still
    ''' matches item i. The WorkWeek must be added before SelectedIndex changes, because that change
    ''' fires comboWeek_SelectedIndexChanged, which reads the new week from the list. pnlPattern
    ''' appears once there are at least two weeks.
    ''' </summary>
    Private Sub bttnAddWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddWeek.Click
        Try
            comboWeek.Properties.Items.Add((comboWeek.Properties.Items.Count + 1).ToString)
            arrStaffSched.Add(New WorkWeek)
            comboWeek.SelectedIndex = comboWeek.Properties.Items.Count - 1
            If comboWeek.Properties.Items.Count > 1 Then
                pnlPattern.Visible = True
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Week", "Error")
        End Try
    End Sub

    Private Sub bttnRemoveWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveWeek.Click

        Try
            ' The week is removed from the list first, so the combo's selection change after its
            ' own removal reads a list that already matches. The remaining items are then
            ' renumbered in order: weeks 1, 2 and 3 with week 2 removed leave "1" and "3", renamed
            ' "1" and "2". With no selection, RemoveAt(-1) throws and the error message is shown.
            arrStaffSched.RemoveAt(comboWeek.SelectedIndex)
            comboWeek.Properties.Items.RemoveAt(comboWeek.SelectedIndex)
            Dim i As Integer = 0
            For i = 0 To comboWeek.Properties.Items.Count - 1
                comboWeek.Properties.Items(i) = (i + 1).ToString
            Next i
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Removing The Selected Week", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The caption stores which panel is shown. comboWeek_SelectedIndexChanged checks
    ''' pnlSchedTemplate.Visible to choose between arrTemplate and arrStaffSched, but switching
    ''' panels here does not reload the current week.
    ''' </summary>
    Private Sub bttnHourView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnHourView.Click
        If bttnHourView.Text = "View Templates" Then
            pnlSchedTemplate.Visible = True
            pnlSchedStaffWeeks.Visible = False
            bttnHourView.Text = "View Staff Member's Hours"
        Else
            pnlSchedTemplate.Visible = False
            pnlSchedStaffWeeks.Visible = True
            bttnHourView.Text = "View Templates"
        End If

    End Sub
#End Region


#End Region
End Class
