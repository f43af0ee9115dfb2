' Gives the helpdesk form its amend-priority lookup, requester emails, list printing and RTF
' export, list sorting and small input guards. The two email routines read sender and recipient
' addresses from s3STAFF by SYSID and send plain text through SmtpClient. Printing is split across
' two handlers that share mPageNo, mNoOfPages, myStartPrint and mMorePages. btnPrintList_Click
' must reset those fields before it calls Print, and PrintPage_PrintPage then draws 65 rows per
' call and resumes from myStartPrint. Column sorting stores the active column in sortColumn and
' hands it to ListViewItemComparer.
Option Explicit On 


Imports System.Net.Mail
Imports System.Drawing.Printing
Imports ADODB


Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form

#Region " ROUTINES PART 7 of 8 "


    ''' <summary>
    ''' Rebuilds the amend priority choices each time the list opens, from the s3ITHELPDESKPRIORITY
    ''' rows for the job type in lblJobType. Priority and days are added to cboxaPriority and
    ''' cboxaDays in the same order as arrPRIORITY. Index N therefore means the same row in all
    ''' three.
    ''' </summary>
    Private Sub cboxaPriority_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaPriority.DropDown
        Dim I As Integer
        Dim myRS As ADODB.Recordset
        Dim myCount As Integer
        Dim myInsert As String
        Dim myE As Exception

        Try
            myRS = New ADODB.Recordset

            ' The job type text is joined into the WHERE clause without quotes, so the query only
            ' parses when lblJobType holds a number.
            myInsert = "SELECT SYSID,hPRIORITY,hDAYS FROM s3ITHELPDESKPRIORITY WHERE hTYPE=" & lblJobType.Text


            ' A keyset cursor is opened so that RecordCount returns the real row count, which is
            ' then used to size the array and bound the loop.
            myRS.Open(myInsert, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            myCount = myRS.RecordCount
            ' Both lists are cleared before the count check, so a job type with no priority rows
            ' leaves both lists empty rather than showing the previous type's choices.
            cboxaPriority.Items.Clear()
            cboxaDays.Items.Clear()

            If myCount > 0 Then
                myRS.MoveFirst()
                ' ReDim without Preserve throws away earlier entries. The loop fills indices 0 to
                ' myCount - 1.
                ReDim arrPRIORITY(myCount)

                For I = 0 To myCount - 1

                    arrPRIORITY(I).SYSID = myRS.Fields("SYSID").Value
                    arrPRIORITY(I).hPRIORITY = myRS.Fields("hPRIORITY").Value
                    arrPRIORITY(I).hDAYS = myRS.Fields("hDAYS").Value

                    cboxaPriority.Items.Add(arrPRIORITY(I).hPRIORITY)
                    cboxaDays.Items.Add(arrPRIORITY(I).hDAYS)

                    myRS.MoveNext()

                Next

            End If

            myRS.Close()


        Catch myE

            ' Any failure in the query, in a field read or in a conversion ends up here with one
            ' generic message. The lists keep whatever was added before the failure.
            cMsgBoxOK("Ok", "Error Populating Amended Priorities.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' Emails the requester to confirm a newly logged job. The sender is the assignee and the
    ''' recipient is the requester, and both SYSIDs are looked up through the selected index of
    ''' their combo box. cboxGivenTo and cboxRequestFrom must have a selection that lines up with
    ''' arrGIVENTO and arrREQUESTFROM. A SelectedIndex of -1 fails on the array read, which sits
    ''' outside any Try. The body is built from the new-job panel controls and myJobNo.
    ''' </summary>
    Private Sub SendConfirmationEmail()
        Dim myMessage As String
        Dim myFrom As String
        Dim myTo As String
        Dim mySendTo As String
        Dim mySubject As String
        Dim myRS As New ADODB.Recordset
        Dim myInsert As String
        Dim myMailMessage As MailMessage = New MailMessage
        Dim myMailAddresses As MailAddressCollection = New MailAddressCollection
        Dim mySMTPClient As SmtpClient = New SmtpClient

        'Get "Given To" Email Address from Employee Table
        myInsert = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString
        myRS.Open(myInsert, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The sender falls back to the fixed helpdesk address when there is no staff row or EMAIL
        ' is null, so a send can still go ahead without an assignee address.
        If myRS.RecordCount > 0 Then

            If myRS.Fields("EMAIL").Value Is DBNull.Value Then
                myFrom = "helpdesk@company.example"
            Else
                myFrom = myRS.Fields("EMAIL").Value
            End If

        Else

            myFrom = "helpdesk@company.example"

        End If
        myRS.Close()

        'Get "Request From" Email Address from Employee Table
        myInsert = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & arrREQUESTFROM(cboxRequestFrom.SelectedIndex).SYSID.ToString
        myRS.Open(myInsert, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The recipient has no fallback and RecordCount is not checked first, so a matching staff
        ' row is expected to exist. A null EMAIL shows a message, and no email is sent.
        If myRS.Fields("EMAIL").Value Is DBNull.Value Then
            cMsgBoxOK("Ok", cboxRequestFrom.Text & " doesn't have an Email Address.", "Email Error", False, False)
        Else
            myTo = myRS.Fields("EMAIL").Value
            'mySubject
            mySubject = "Job (No:" & myJobNo.ToString & ") has been logged for you"
            'myMessage
            myMessage = "This email is to confirm that a New job has been logged onto the IT HelpDesk System "
            myMessage = myMessage & "and assigned to me with the following details." & vbNewLine & vbNewLine
            myMessage = myMessage & "Job No: " & myJobNo.ToString & vbNewLine
            myMessage = myMessage & "Request From: " & cboxRequestFrom.Text & vbNewLine
            myMessage = myMessage & "System Type: " & cboxSystemType.Text & vbNewLine
            myMessage = myMessage & "Affected System: " & cboxAffectedSystem.Text & vbNewLine
            myMessage = myMessage & "Job Type: " & cboxJobType.Text & vbNewLine
            myMessage = myMessage & "Priority: " & cboxPriority.Text & vbNewLine
            myMessage = myMessage & "Days to Comp: " & lblDaysToComp.Text & vbNewLine
            myMessage = myMessage & "Est Comp Date: " & dtpEstCompDate.Value & vbNewLine
            myMessage = myMessage & "Given To: " & cboxGivenTo.Text & vbNewLine
            myMessage = myMessage & "Status: " & lblStatus.Text & vbNewLine
            myMessage = myMessage & "Logged By: " & lblLoggedBy.Text & vbNewLine
            myMessage = myMessage & "Notes: " & txtNotes.Text & vbNewLine & vbNewLine
            myMessage = myMessage & "Kind Regards, I.T. Helpdesk" & vbNewLine
            myMessage = myMessage & "Internal Extension: 888" & vbNewLine
            myMessage = myMessage & "External Number: 01632 960000"

            mySendTo = myTo

            ' The Try covers only building and sending the mail. The lookups above are outside it.
            Try

                myMailMessage = New MailMessage
                With myMailMessage
                    .To.Add(mySendTo)
                    ' The sender goes into a separate MailAddressCollection rather than the
                    ' message's From. Its ToString, and To.ToString, give the address strings for
                    ' the four-string Send overload below. The MailMessage only carries the values
                    ' and is never sent itself.
                    myMailAddresses.Add(myFrom)
                    .Subject = mySubject
                    .Body = myMessage
                    .IsBodyHtml = False
                End With
                ' cnstMailServer sets only the host. Port and credentials are left at the
                ' SmtpClient defaults.
                mySMTPClient.Host = cnstMailServer
                mySMTPClient.Send(myMailAddresses.ToString(), myMailMessage.To.ToString(), myMailMessage.Subject, myMailMessage.Body)
                s3GBCode.cMsgBoxOK("Ok", "Confirmation Email Sent to " & cboxRequestFrom.Text & ".", "Success", False, False)

            Catch myE As Exception

                s3GBCode.cMsgBoxOK("Ok", "Error Sending Confirmation Email to " & myTo & ". Message not Sent.", "Error", False, False)

            End Try

        End If

        ' The second recordset is still open on both branches of the If above. The close is
        ' wrapped so that an error from it is ignored.
        Try
            myRS.Close()

        Catch myE As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same lookup and send pattern as SendConfirmationEmail, but for a completed job.
    ''' The SYSIDs come from myAmendGivenToID and myAmendReqFromID instead of combo indexes, and the
    ''' body is read from the amend panel controls. The job number comes from lblaJobNo, and there
    ''' is no Days to Comp line.
    ''' </summary>
    Private Sub SendCompletedEmail()

        Dim myMessage As String
        Dim myFrom As String
        Dim myTo As String
        Dim mySendTo As String
        Dim mySubject As String
        Dim myRS As New ADODB.Recordset
        Dim myInsert As String
        Dim myMailMessage As MailMessage = New MailMessage
        Dim myMailAddresses As MailAddressCollection = New MailAddressCollection
        Dim mySMTPClient As SmtpClient = New SmtpClient

        'Get "Amend Given To" Email Address from Employee Table
        myInsert = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & myAmendGivenToID.ToString
        myRS.Open(myInsert, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' As in the confirmation email, a missing staff row or a null EMAIL for the assignee falls
        ' back to the fixed helpdesk sender.
        If myRS.RecordCount > 0 Then

            If myRS.Fields("EMAIL").Value Is DBNull.Value Then
                myFrom = "helpdesk@company.example"
            Else
                myFrom = myRS.Fields("EMAIL").Value
            End If

        Else

            myFrom = "helpdesk@company.example"

        End If
        myRS.Close()

        'Get "Amend Request From" Email Address from Employee Table
        myInsert = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & myAmendReqFromID.ToString
        myRS.Open(myInsert, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The requester row is read without a RecordCount check. A null address cancels the send
        ' and shows a message naming the requester.
        If myRS.Fields("EMAIL").Value Is DBNull.Value Then
            cMsgBoxOK("Ok", cboxaRequestFrom.Text & " doesn't have an Email Address.", "Email Error", False, False)
        Else
            myTo = myRS.Fields("EMAIL").Value
            'mySubject
            mySubject = "Job (No:" & lblaJobNo.Text & ") has been Completed"
            'myMessage
            myMessage = "This email is to confirm that a job that was logged onto the IT HelpDesk System "
            myMessage = myMessage & "for you and assigned to me has been Completed.  If you have any further queries then please "
            myMessage = myMessage & "contact the I.T. HelpDesk for assistance." & vbNewLine
            myMessage = myMessage & "Job No: " & lblaJobNo.Text & vbNewLine
            myMessage = myMessage & "Request From: " & cboxaRequestFrom.Text & vbNewLine
            myMessage = myMessage & "System Type: " & cboxaSystemType.Text & vbNewLine
            myMessage = myMessage & "Affected System: " & cboxaAffectedSystem.Text & vbNewLine
            myMessage = myMessage & "Job Type: " & cboxaJobType.Text & vbNewLine
            myMessage = myMessage & "Priority: " & cboxaPriority.Text & vbNewLine
            myMessage = myMessage & "Est Comp Date: " & dtpaEstCompDate.Value & vbNewLine
            myMessage = myMessage & "Given To: " & cboxaGivenTo.Text & vbNewLine
            myMessage = myMessage & "Status: " & lblaStatus.Text & vbNewLine
            myMessage = myMessage & "Logged By: " & lblaLoggedBy.Text & vbNewLine
            myMessage = myMessage & "Notes: " & txtJobNotes.Text & vbNewLine & vbNewLine
            myMessage = myMessage & "Kind Regards, I.T. Helpdesk" & vbNewLine
            myMessage = myMessage & "Internal Extension: 888" & vbNewLine
            myMessage = myMessage & "External Number: 01632 960000"

            mySendTo = myTo

            Try

                myMailMessage = New MailMessage
                With myMailMessage
                    .To.Add(mySendTo)
                    myMailAddresses.Add(myFrom)
                    .Subject = mySubject
                    .Body = myMessage
                    .IsBodyHtml = False
                End With
                mySMTPClient.Host = cnstMailServer
                mySMTPClient.Send(myMailAddresses.ToString(), myMailMessage.To.ToString(), myMailMessage.Subject, myMailMessage.Body)
                s3GBCode.cMsgBoxOK("Ok", "Job Complete Email Sent to " & cboxaRequestFrom.Text & ".", "Success", False, False)

            Catch myE As Exception

                s3GBCode.cMsgBoxOK("Ok", "Error Sending Job Complete Email to " & myTo & ". Message not Sent.", "Error", False, False)

            End Try

        End If


        Try
            myRS.Close()

        Catch myE As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Counts pages before printing, using the same 65-rows-per-page limit as PrintPage. A new page
    ''' is counted only when row 65 is reached and more rows follow. With 130 rows, I=64 gives K=65
    ''' with rows left, so there are 2 pages. At I=129, K is 65 again but it is the last row, so the
    ''' total stays 2. With 131 rows the total is 3. If the two limits differ, "Page X of Y" will be
    ''' wrong.
    ''' </summary>
    Private Sub btnPrintList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintList.Click
        Dim I As Integer
        Dim K As Integer
        Dim myE As Exception

        If lviewData.Items.Count <> 0 Then

            Try
                PrintDialog1.Document = PrintDocument1
                ' Cancelling the dialog leaves the page fields untouched and prints nothing.
                If PrintDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

                K = 0    'COUNTER USED TO TRACK NO OF ROWS ON PAGE
                mNoOfPages = 1    'NO OF PAGES TO BE PRINTED

                For I = 0 To lviewData.Items.Count - 1

                    K = K + 1
                    If K = 65 And I < lviewData.Items.Count - 1 Then
                        K = 0
                        mNoOfPages = mNoOfPages + 1
                    End If

                Next

                ' The shared fields must be reset before Print, because PrintPage reads them. An
                ' earlier run leaves myStartPrint at the end of the list and mPageNo at the last
                ' page.
                myStartPrint = 0
                mPageNo = 1
                mMorePages = False

                ' Print raises PrintPage once per page and returns when a call leaves HasMorePages
                ' False.
                PrintDocument1.Print()

                ' The success message appears even if PrintPage hit an error, because PrintPage
                ' catches its own exceptions and they never reach this Try.
                cMsgBoxOK("Ok", "The List Printed Successfully.", "Print Complete", False, False)

            Catch myE
                cMsgBoxOK("Ok", "Error Preparing Print List.", "Error", False, False)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Draws one page of the job list. It writes a header line with the record count, the current
    ''' date and time and "Page X of Y", then underlined column headings. After that it draws rows
    ''' starting at myStartPrint, each with a status icon and colour. The header and the rows step X
    ''' by the same 15/75/75/200/150 offsets, so the text lines up under each heading. Each row is
    ''' 15 units below the previous one.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim I As Integer
        Dim K As Integer
        Dim myXPos As Integer
        Dim myYPos As Integer
        Dim myPrintRowCount As Integer
        Dim myStartDate As DateTime
        Dim myEndDate As DateTime
        Dim myDays As Integer
        Dim myBrush As Brush
        Dim myE As Exception
        Dim myImage As Integer
        Dim myFont As Font = Nothing
        Dim myHeadFont As Font = Nothing

        Try

            myXPos = 50
            myYPos = 50

            myPrintRowCount = 0
            ' The brush starts black and myImage starts at 0. A row that meets none of the
            ' conditions below keeps the brush and icon left by the previous row.
            myBrush = Brushes.Black
            myFont = New Font("Tahoma", 10, FontStyle.Regular)
            myHeadFont = New Font("Tahoma", 10, FontStyle.Underline)

            e.Graphics.DrawString(lblRecCount.Text & " - List Printed on the " & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & " - Page No. " & mPageNo & " of " & mNoOfPages, myFont, myBrush, myXPos, myYPos)

            myYPos = myYPos + 30
            myXPos = myXPos + 15

            e.Graphics.DrawString("Job No", myHeadFont, myBrush, myXPos, myYPos)

            myXPos = myXPos + 75

            e.Graphics.DrawString("Days Left", myHeadFont, myBrush, myXPos, myYPos)

            myXPos = myXPos + 75

            e.Graphics.DrawString("Request From", myHeadFont, myBrush, myXPos, myYPos)

            myXPos = myXPos + 200

            e.Graphics.DrawString("Given To", myHeadFont, myBrush, myXPos, myYPos)

            myXPos = myXPos + 150

            e.Graphics.DrawString("Status", myHeadFont, myBrush, myXPos, myYPos)

            myYPos = myYPos + 15
            myXPos = 50

            For I = myStartPrint To lviewData.Items.Count - 1

                ' For completed jobs, the texts of subitems 10 and 17 are converted to dates and
                ' DateDiff counts whole days from the first to the second. Zero gives orange and
                ' icon 4, a negative count gives green and icon 3, and a positive count gives red
                ' and icon 5. For example, 10th to 12th gives 2, so the row is red. Text that is
                ' not a date raises an error and ends the page.
                If lviewData.Items(I).SubItems(12).Text = "COMPLETED" Then
                    myStartDate = lviewData.Items(I).SubItems(10).Text
                    myEndDate = lviewData.Items(I).SubItems(17).Text
                    myDays = DateDiff(DateInterval.Day, myStartDate, myEndDate)
                    If myDays = 0 Then
                        myBrush = Brushes.Orange
                        myImage = 4
                    End If
                    If myDays < 0 Then
                        myBrush = Brushes.Green
                        myImage = 3
                    End If
                    If myDays > 0 Then
                        myBrush = Brushes.Red
                        myImage = 5
                    End If
                End If

                If lviewData.Items(I).SubItems(12).Text <> "COMPLETED" Then
                    ' For open jobs, column 1 holds days left. The text is converted to a number
                    ' for these comparisons. Text that is not numeric raises an error, which is
                    ' caught below and ends the page. 0 or less is red, 1 to 4 is orange and 5 or
                    ' more is green.
                    If lviewData.Items(I).SubItems(1).Text > 0 And lviewData.Items(I).SubItems(1).Text <= 4 Then
                        myBrush = Brushes.Orange
                        myImage = 1
                    End If
                    If lviewData.Items(I).SubItems(1).Text <= 0 Then
                        myBrush = Brushes.Red
                        myImage = 2
                    End If
                    ' A value below 0 is overdue and takes the same red colour and icon as 0.
                    If lviewData.Items(I).SubItems(1).Text >= 5 Then
                        myBrush = Brushes.Green
                        myImage = 0
                    End If
                End If

                ' Icons 0 to 2 mark open jobs and icons 3 to 5 mark completed ones, matching the
                ' branches above.
                e.Graphics.DrawImage(ImageListSmall.Images(myImage), myXPos, myYPos)

                myXPos = myXPos + 15

                e.Graphics.DrawString(lviewData.Items(I).SubItems(0).Text, myFont, myBrush, myXPos, myYPos)

                myXPos = myXPos + 75

                e.Graphics.DrawString(lviewData.Items(I).SubItems(1).Text, myFont, myBrush, myXPos, myYPos)

                myXPos = myXPos + 75

                e.Graphics.DrawString(lviewData.Items(I).SubItems(2).Text, myFont, myBrush, myXPos, myYPos)

                myXPos = myXPos + 200

                e.Graphics.DrawString(lviewData.Items(I).SubItems(3).Text, myFont, myBrush, myXPos, myYPos)

                myXPos = myXPos + 150

                e.Graphics.DrawString(lviewData.Items(I).SubItems(4).Text, myFont, myBrush, myXPos, myYPos)

                myYPos = myYPos + 15
                myXPos = 50

                myPrintRowCount = myPrintRowCount + 1
                ' myStartPrint moves forward with every row drawn, so it always points at the next
                ' row to print.
                myStartPrint = myStartPrint + 1

                ' A page break happens only after the 65th row and only when rows remain. A list
                ' that ends exactly on row 65 therefore adds no blank page, which matches the page
                ' count in btnPrintList_Click.
                If myPrintRowCount = 65 And I < lviewData.Items.Count - 1 Then
                    mMorePages = True
                    K = I + 1
                    mPageNo = mPageNo + 1
                    Exit For
                End If

            Next

            ' Setting HasMorePages makes the print engine call this handler again. mMorePages is
            ' cleared so the next call starts fresh, and myStartPrint is set to K, which equals
            ' the index already reached.
            If mMorePages = True Then
                e.HasMorePages = True
                mMorePages = False
                myStartPrint = K
            End If

        Catch myE
            cMsgBoxOK("Ok", "Error Printing List.", "Error", False, False)

        Finally
            ' The two fonts are disposed on every path. The brushes come from the shared Brushes
            ' set and are not disposed.
            If Not myFont Is Nothing Then myFont.Dispose()
            If Not myHeadFont Is Nothing Then myHeadFont.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Sorts by the given column. Unlike the column-click handler, sorting the current column again
    ''' keeps its direction instead of toggling it. A new column resets to ascending. sortColumn is
    ''' shared with lviewData_ColumnClick and the parameterless overload.
    ''' </summary>
    Private Sub SortListView(ByVal Column As Integer)

        If Column <> sortColumn Then
            sortColumn = Column
            lviewData.Sorting = Windows.Forms.SortOrder.Ascending
        End If
        lviewData.Sort()
        lviewData.ListViewItemSorter = New ListViewItemComparer(Column, lviewData.Sorting)
    End Sub
#End Region

#Region " FORM EVENTS PART 7 of 8 - EVENTS HANDLED HERE AND NOT BELOW "
    'CONTROL EVENTS HANDLED IN THIS PART OF THE PARTIAL CLASS:

    'cboxaPriority.DropDown						handled here
    'btnPrintList.Click							handled here
    'PrintDocument1.PrintPage					handled here
    'frmHelpdesk_Resize                         handled here
    'frmHelpdesk_Disposed                       handled here
    'lviewData_ColumnClick                      handled here
    'cboxfStatus_KeyPress                       handled here
    'btnDefaultFilter_Click                     handled here
    'lboxActions.SelectedValueChanged           handled here
    'lboxActions.DoubleClick                    handled here
    'lboxActions.KeyPress                       handled here
    'lboxActions.KeyUp                          handled here
    'btnExportList.Click                        handled here
    'btnPriority.Click                          handled here
    'txtFindJobNo.KeyPress                      handled here
    'btnFindJobNo.Click                         handled here
    'cboxSystemType.SelectedIndexChanged        handled here
    'cboxAffectedSystem.SelectedIndexChanged    handled here
    'cboxRequestFrom.SelectedIndexChanged       handled here
    'cboxGivenTo.SelectedIndexChanged           handled here
    'lviewData.SelectedIndexChanged             handled here

    Private Sub frmHelpdesk_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' The three panels track the form size, less fixed margins of 15 in width and 90 in
        ' height. A form of 1000 by 700 gives panels of 985 by 610. The title labels are then
        ' stretched to their panel's new width.
        pView.Width = Me.Width - 15
        pView.Height = Me.Height - 90

        pPrintJob.Width = Me.Width - 15
        pPrintJob.Height = Me.Height - 90

        pNew.Width = Me.Width - 15
        pNew.Height = Me.Height - 90

        lblNewJobDetails.Width = pNew.Width
        lblViewAmend.Width = pView.Width
        lblPrintJob.Width = pPrintJob.Width


    End Sub

    ''' <summary>
    ''' Each cleanup step sits in its own Try so that a failure clearing bHelpDesk does not skip
    ''' DelUserScreen. Me.Tag must hold a whole number for CLng. Otherwise the call is skipped and
    ''' the error is ignored.
    ''' </summary>
    Private Sub frmHelpdesk_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bHelpDesk = False
        Catch myE As Exception

        End Try

        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch myE As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clicking a new column sorts it ascending. Clicking the same column again flips between
    ''' ascending and descending. The comparer is rebuilt with the chosen column and direction.
    ''' </summary>
    Private Sub lviewData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewData.ColumnClick

        If e.Column <> sortColumn Then
            sortColumn = e.Column
            lviewData.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            If lviewData.Sorting = Windows.Forms.SortOrder.Ascending Then
                lviewData.Sorting = Windows.Forms.SortOrder.Descending
            Else
                lviewData.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        lviewData.Sort()
        lviewData.ListViewItemSorter = New ListViewItemComparer(e.Column, lviewData.Sorting)
    End Sub

    Private Sub cboxfStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxfStatus.KeyPress
        ' Marking every key as handled stops typing in the status filter, so a value can only be
        ' picked from the list.
        e.Handled = True
    End Sub

    Private Sub btnDefaultFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultFilter.Click
        Call DefaultListView()

    End Sub

    ''' <summary>
    ''' Works like the column-click handler but always on column 1. The first call switches to
    ''' column 1 ascending, and each later call toggles the direction.
    ''' </summary>
    Private Sub SortListView()
        Dim myFirstColumn As Integer

        myFirstColumn = 1
        If myFirstColumn <> sortColumn Then
            sortColumn = myFirstColumn
            lviewData.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            If lviewData.Sorting = Windows.Forms.SortOrder.Ascending Then
                lviewData.Sorting = Windows.Forms.SortOrder.Descending
            Else
                lviewData.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        lviewData.Sort()
        lviewData.ListViewItemSorter = New ListViewItemComparer(myFirstColumn, lviewData.Sorting)

    End Sub

    Private Sub DateAccess()

        ' A clearance of 8 or more turns myDateAccess on. This method never turns it off, so once
        ' it is True it stays True.
        If myDad.SecClear >= 8 Then
            myDateAccess = True
        End If

        ' The estimated date, priority, job type and assignee on the amend panel are editable only
        ' with that access.
        If myDateAccess = True Then
            dtpaEstCompDate.Enabled = True
            cboxaPriority.Enabled = True
            cboxaJobType.Enabled = True
            cboxaGivenTo.Enabled = True
        Else
            dtpaEstCompDate.Enabled = False
            cboxaPriority.Enabled = False
            cboxaJobType.Enabled = False
            cboxaGivenTo.Enabled = False
        End If

    End Sub

    Private Sub PopulateActions()

        ' The three actions are rebuilt and each one starts checked.
        lboxActions.Items.Clear()

        lboxActions.Items.Add("Send Confirmation Email", True)
        lboxActions.Items.Add("Send Assignment Email", True)
        lboxActions.Items.Add("Print Job Checklist", True)

    End Sub

    Private Sub lboxActions_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lboxActions.SelectedValueChanged
        ' Whenever item 0 is selected it is checked again. This handler and the DoubleClick and
        ' KeyUp handlers below keep the first action from being left unchecked by those routes.
        If lboxActions.SelectedIndex = 0 Then
            lboxActions.SetItemChecked(lboxActions.SelectedIndex, True)
        End If
    End Sub

    Private Sub lboxActions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lboxActions.DoubleClick
        If lboxActions.SelectedIndex = 0 Then
            lboxActions.SetItemChecked(lboxActions.SelectedIndex, True)
        End If
    End Sub

    Private Sub lboxActions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lboxActions.KeyPress
        ' Every key press is swallowed, so items cannot be toggled from the keyboard.
        e.Handled = True
    End Sub

    Private Sub lboxActions_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lboxActions.KeyUp
        If lboxActions.SelectedIndex = 0 Then
            lboxActions.SetItemChecked(lboxActions.SelectedIndex, True)
        End If
    End Sub

    ''' <summary>
    ''' Writes the list to an RTF file, building the markup by hand. The colour table's first entry
    ''' is empty, so \cf1 to \cf4 pick blue, dark red, green and olive. Each row is tinted by the
    ''' integer in column 1: below 1 is dark red, 1 to 5 is olive and above 5 is green. These bands
    ''' differ from the ones used for printing. Text that CInt cannot convert raises an error that
    ''' this method does not catch.
    ''' </summary>
    Private Sub btnExportList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportList.Click
        Dim myFileName As String
        Dim myFileHeader As String
        Dim myBODYBold As String
        Dim myP As String
        Dim myColour2 As String
        Dim myColour3 As String
        Dim myColour4 As String
        Dim myColour5 As String
        Dim myJobTitle As String
        Dim myP2 As String
        Dim myhBold As String
        Dim myhOff As String
        Dim myp3 As String
        Dim myInsert As String
        Dim myLine As String
        Dim myTitleLine As String
        Dim myDocContents As String
        Dim I As Integer
        Dim J As Integer
        Dim myStr As Integer
        Dim myColor As String
        Dim myStrLen As String
        Dim K As Integer
        Dim myChar As String

        If lviewData.Items.Count <> 0 Then
            SaveFileDialog1.Filter = "Rich Text Format|*.rtf"
            SaveFileDialog1.Title = "Export File To"

            If SaveFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub

            If SaveFileDialog1.FileName = "" Then Exit Sub

            myFileName = SaveFileDialog1.FileName   'MUST USE SaveFileDialog to ensure .rtf file!
            myTitleLine = ""
            myDocContents = ""

            myFileHeader = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
            myP = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
            myColour2 = "\fs20 "
            myhBold = "\uc1\qc "
            myBODYBold = "\cf1 "
            myColour3 = "\cf4 "
            myColour4 = "\cf2 "
            myColour5 = "\cf3 "
            myJobTitle = "\b "
            myhOff = "\b0 "
            myP2 = "\par "
            myColor = ""

            myLine = myFileHeader & myP & myColour2

            myDocContents = myLine

            ' The heading line joins every column title except column 6, each followed by a comma.
            ' Titles are not passed through RtfEscape, unlike the cell text.
            For I = 0 To lviewData.Columns.Count - 1
                If I <> 6 Then
                    myTitleLine = myTitleLine & Trim(lviewData.Columns(I).Text) & ","
                End If
            Next
            myTitleLine = myTitleLine & myP2 & myP2

            myDocContents = myDocContents & myTitleLine


            myTitleLine = ""

            ' For example, a value of 3 in column 1 falls in the 1 to 5 band, so the row is
            ' written after the olive control word.
            For J = 0 To lviewData.Items.Count - 1
                myStr = CInt(lviewData.Items.Item(J).SubItems(1).Text)
                If myStr < 1 Then myColor = myColour4
                If myStr >= 1 And myStr <= 5 Then myColor = myColour3
                If myStr > 5 Then myColor = myColour5

                For I = 0 To lviewData.Columns.Count - 1
                    If I <> 6 Then
                        myTitleLine = myTitleLine & RtfEscape(Trim(lviewData.Items.Item(J).SubItems(I).Text)) & ","
                    End If
                Next

                myTitleLine = myTitleLine & myP2

                ' The colour word placed before the row stays in effect for the column 6 text that
                ' follows, until the next row sets its own colour.
                myDocContents = myDocContents & myColor & myTitleLine

                myTitleLine = ""
                myStrLen = ""

                ' Column 6 is written on its own line after the row, with every comma removed one
                ' character at a time. "a, b" becomes "a b", so that the line cannot be read as
                ' extra fields.
                For K = 1 To Len(Trim(lviewData.Items.Item(J).SubItems(6).Text))
                    If Mid(Trim(lviewData.Items.Item(J).SubItems(6).Text), K, 1) <> "," Then
                        myStrLen = myStrLen & Mid(Trim(lviewData.Items.Item(J).SubItems(6).Text), K, 1)
                    End If
                Next

                myStrLen = RtfEscape(myStrLen) & myP2 & myP2
                myDocContents = myDocContents & myStrLen
            Next

            ' The RichTextBox parses the built markup and saves it to the chosen file. It is then
            ' cleared so the export leaves no content behind in the control.
            rtf1.Rtf = myDocContents
            rtf1.SaveFile(myFileName)
            rtf1.Rtf = ""

            s3GBCode.cMsgBoxOK("Ok", "The List was Exported Successfully.", "Export Complete", False, False)

        End If

    End Sub

    ''' <summary>
    ''' The backslash is escaped first. If it were done last, the backslashes added before braces
    ''' would be doubled too. For example, a{b}\ becomes a\{b\}\\.
    ''' </summary>
    Private Function RtfEscape(ByVal myText As String) As String
        Return myText.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
    End Function

    Private Sub btnPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriority.Click
        ' Opens the urgent-jobs form modally, giving it the shared connection holder and a
        ' reference back to this form.
        Dim myfrmUrgent As frmUrgent

        myfrmUrgent = New frmUrgent

        myfrmUrgent.myDad = myDad
        myfrmUrgent.MainForm = Me
        myfrmUrgent.ShowDialog()

    End Sub

    Private Sub txtFindJobNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindJobNo.KeyPress

        ' Digits pass through. Enter (code 13) runs the find when the box is not empty, and the
        ' key is then swallowed. Backspace (code 8) is allowed. Every other non-digit is blocked.
        ' Char.IsNumber also accepts numeric characters outside 0 to 9.
        If Not Char.IsNumber(e.KeyChar) Then
            If CDbl(Asc(e.KeyChar).ToString) = 13 Then
                If txtFindJobNo.Text <> "" Then btnFindJobNo.PerformClick()
            End If
            If CDbl(Asc(e.KeyChar).ToString) <> 8 Then
                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks that the job exists before filtering, so an unknown number shows a message and leaves
    ''' the current list as it is. myLastFilterClicked is set before that check either way. Single
    ''' quotes are doubled so the text stays inside the quoted SQL literal.
    ''' </summary>
    Private Sub btnFindJobNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindJobNo.Click
        Dim myFilterString As String
        Dim myRS As ADODB.Recordset
        Dim myExists As String

        If txtFindJobNo.Text <> "" Then

            myRS = New ADODB.Recordset
            myLastFilterClicked = "btnFindJobNo"

            myExists = "SELECT SYSID FROM s3ITHELPDESK WHERE SYSID='" & Replace(txtFindJobNo.Text, "'", "''") & "'"
            myRS.Open(myExists, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myRS.RecordCount < 1 Then
                s3GBCode.cMsgBoxOK("Ok", "Job No " & txtFindJobNo.Text & " was not Found.", "Find Job No Error", False, False)
                myRS.Close()
                Exit Sub

            End If


            myRS.Close()

            myFilterString = ""
            ' The filter uses the HD alias, so ApplyFilter's query is expected to name
            ' s3ITHELPDESK as HD.
            myFilterString = myFilterString & "WHERE HD.SYSID = '" & Replace(txtFindJobNo.Text, "'", "''") & "'"

            Call ApplyFilter(myFilterString)

        End If


    End Sub

    Private Sub cboxSystemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSystemType.SelectedIndexChanged

    End Sub

    Private Sub cboxAffectedSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxAffectedSystem.SelectedIndexChanged

    End Sub

    Private Sub cboxRequestFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRequestFrom.SelectedIndexChanged

    End Sub

    Private Sub cboxGivenTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxGivenTo.SelectedIndexChanged

    End Sub

    Private Sub lviewData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewData.SelectedIndexChanged

    End Sub
#End Region
End Class
