' Handles the delivery-date and acknowledgement actions of the sales order form. Picking a
' delivery date runs GetDelDates to fill lvAvailDates and shows a list picker. The chosen date,
' plus a collection date 28 days later when the collection-date panel is shown, is saved to
' s3ORDERINFO through UpdateData, and routes are rescheduled. Clearing the date writes NULL to the
' same columns. The acknowledgement button checks the ticked options, the order status and the
' customer type, then finds the recipient addresses. It loads a report keyed on the customer type
' code, then prints it or exports it to PDF for email. Every handler works on the order in iOrdNo,
' and the acknowledgement also uses the customer id shown in lblCUSTID.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Both branches follow the same steps. A collection order accepts "Live Order" or "Pre Order"
    ''' and uses the DbPickerListViewStruct picker. Any other order needs "Live Order" and uses
    ''' DbPickerListView.
    ''' </summary>
    Private Sub btnGetDelDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDelDates.Click
        ' The form and button names are passed, so permission is checked per control. A False
        ' result leaves before anything is read or saved.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim strSchedDateA As String
        Dim dtSchedDateA As Date
        If chkCollection.Checked = True Then
            If txtOrdStatus.Text = "Live Order" Or txtOrdStatus.Text = "Pre Order" Then
                strSchedDateA = ""
                ' Only the results "AVAILABLE" and "NOCAPACITY" lead to the picker. Any other
                ' value from GetDelDates ends the handler without a message or a change.
                strSchedDateA = GetDelDates()
                If strSchedDateA = "AVAILABLE" Or strSchedDateA = "NOCAPACITY" Then
                    Dim strActDelDate As String = ""
                    ' The shared s3GoLiveDates fields are reset before the picker runs. The route
                    ' id is read back from myID afterwards, so without the reset a cancelled pick
                    ' could show the previous route id instead of 0.
                    s3GBCode.s3GoLiveDates.myDate = ""
                    s3GBCode.s3GoLiveDates.myID = 0
                    strActDelDate = s3GBCode.DbPickerListViewStruct("Pick a Delivery Date From Below", lvAvailDates, 0)
                    lblROUTEID.Text = s3GBCode.s3GoLiveDates.myID
                    ' An empty return means no date was picked, so nothing is saved and
                    ' UpdateUserModified is not called.
                    If strActDelDate <> "" Then
                        ' pretty up the date
                        dtSchedDateA = CDate(strActDelDate)
                        ' Putting a Date into Text formats it with the current culture's short
                        ' date pattern.
                        txtActDelDate.Text = dtSchedDateA
                        If pCollectDate.Visible = True Then
                            ' The collection date is always the delivery date plus 28 days. For
                            ' example, a delivery on 3 January gives a collection date of 31
                            ' January, which is saved as '01/31/yyyy' in MM/dd/yyyy form.
                            txtCollectDate.Text = dtSchedDateA.AddDays(28)
                            ' save this info in the db
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CDate(txtCollectDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        End If
                        ' The picked date is parsed again and written back to txtActDelDate after
                        ' OrderSchedRoutes. This keeps the textbox, and the value saved from it,
                        ' equal to the picked date whatever the routing call did to the box.
                        OrderSchedRoutes(dtSchedDateA, True)
                        ' Convert back to date time
                        dtSchedDateA = CDate(strActDelDate)
                        txtActDelDate.Text = dtSchedDateA
                        ' save this info in the db
                        UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(txtActDelDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        ' Runs only after a date has been saved, so a cancelled pick leaves the
                        ' modified stamp alone.
                        UpdateUserModified()
                    End If
                End If

            Else
                s3GBCode.cMsgBoxOK("Ok", "You cannot change the Actual Delivery Date Until you set the Order Status to 'LIVE'.", "Order Status Problem", False, False)
            End If

        Else
            ' A non-collection order must be Live; a Pre Order falls through to the status
            ' message.
            If txtOrdStatus.Text = "Live Order" Then
                Dim strDelDateAvail As String = ""
                strDelDateAvail = GetDelDates()
                If strDelDateAvail = "AVAILABLE" Or strDelDateAvail = "NOCAPACITY" Then
                    Dim strActDelDate As String = ""
                    s3GBCode.s3GoLiveDates.myDate = ""
                    s3GBCode.s3GoLiveDates.myID = 0
                    ' Uses the plain picker instead of the Struct variant. The steps that follow
                    ' match the collection branch line for line.
                    strActDelDate = s3GBCode.DbPickerListView("Pick a Delivery Date From Below", lvAvailDates, 0)
                    lblROUTEID.Text = s3GBCode.s3GoLiveDates.myID
                    If strActDelDate <> "" Then
                        ' pretty up the date
                        dtSchedDateA = CDate(strActDelDate)
                        txtActDelDate.Text = dtSchedDateA
                        If pCollectDate.Visible = True Then
                            txtCollectDate.Text = dtSchedDateA.AddDays(28)
                            ' save this info in the db
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CDate(txtCollectDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        End If
                        OrderSchedRoutes(dtSchedDateA, True)
                        ' Convert back to date time
                        dtSchedDateA = CDate(strActDelDate)
                        txtActDelDate.Text = dtSchedDateA
                        ' save this info in the db
                        UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(txtActDelDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        UpdateUserModified()
                    End If
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You cannot change the Actual Delivery Date Until you set the Order Status to 'LIVE'.", "Order Status Problem", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A row must be selected in lvAvailDates, because SelectedItems(0) is read directly. The date
    ''' is shown as dd/MM/yyyy and parsed back with CDate before it is saved in MM/dd/yyyy form, so
    ''' the round trip depends on the current culture reading day-first dates.
    ''' </summary>
    Private Sub btnUseDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDate.Click
        txtActDelDate.Text = Format(CDate(lvAvailDates.SelectedItems(0).SubItems(0).Text), "dd/MM/yyyy")
        ' save this info in the db
        UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(txtActDelDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
        ' Check to see if the Order is an ESTATE Order
        If pCollectDate.Visible = True Then
            ' Uses the same 28-day offset as the picker path, so both ways of setting the date
            ' give the same collection date.
            txtCollectDate.Text = Format(CDate(lvAvailDates.SelectedItems(0).SubItems(0).Text).AddDays(28), "dd/MM/yyyy")
            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CDate(txtCollectDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
        End If
        ' The panel is hidden and the button disabled, so the same selection can't be applied
        ' twice until something else enables the button again.
        pDelDates.Visible = False
        btnUseDate.Enabled = False
        txtActDelDate.Focus()

    End Sub

    ''' <summary>
    ''' Cancelling only hides the panel; nothing is written to the database.
    ''' </summary>
    Private Sub btnCancelDelDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDelDates.Click
        pDelDates.Visible = False
        btnGetDelDates.Focus()
    End Sub

    ''' <summary>
    ''' The access check and then a Yes/No confirmation must both pass before anything changes.
    ''' cMsgBox returns 1 for the first button, "Yes".
    ''' </summary>
    Private Sub btnClearActDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearActDate.Click
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        If s3GBCode.cMsgBox("Yes", "No", "Are you Sure you want to clear the Date?", "Please Confirm", False, False) = 1 Then
            txtActDelDate.Text = ""
            ' save this info in the db
            UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
            If pCollectDate.Visible = True Then
                ' bulk sales ... set collection date null too
                txtCollectDate.Text = ""
                ' The collection date is cleared only when its panel is visible, which matches
                ' when the picker paths set it.
                UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
            End If
            UpdateUserModified()
        End If
    End Sub

    ''' <summary>
    ''' Validation runs in stages guarded by bError. The first failed check shows its message, and
    ''' every later stage, including report generation, is skipped.
    ''' </summary>
    Private Sub btnAck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAck.Click
        ' Check if Email is needed ... Does the Customer Have an Order Acknowledged Email Address Setup???
        Dim bError As Boolean = False
        Dim lOrderStatus As Long = 0
        Dim strCustomerType As String = ""
        Dim strEmailAddr As String = ""
        Dim strEndUserAddr As String = ""

        ' Try to delete the Acknowledgement file if it exists
        Try
            ' The wildcard removes every ORDACK*.pdf file in cnstFILEPATH, not only this order's.
            ' The exception raised when no file matches is swallowed on purpose.
            Kill(s3GBCode.cnstFILEPATH & "ORDACK" & "*.pdf")
        Catch exp As Exception
        End Try
        ' Try to delete the Collection Note file if it exists
        Try
            Kill(s3GBCode.cnstFILEPATH & "COLNOTE" & "*.pdf")
        Catch exp As Exception
        End Try

        ' At least one of the four delivery options (print, email, email me, email end user) must
        ' be ticked.
        If bError = False Then
            ' Chk the email address is not blank and correct format
            If chkboxPrintAck.Checked = False And chkboxEmailAck.Checked = False And chkboxEmailMe.Checked = False And chkboxEmailEndUser.Checked = False Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "You must tick at least one of the Acknowledgement options.", "Acknowledgement Error", False, False)
            End If
        End If

        If bError = False Then
            ' The status is read from s3ORDERS rather than from txtOrdStatus, so the check uses
            ' the saved status.
            lOrderStatus = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)

            ' CHECK THE ORDER STATUS .... INQUIRY CAN NOT BE AN ACKNOWLEDGEMENT ORDER
            ' ================================================================================================
            If lOrderStatus = s3GBCode.cnstENQORDER Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "You can't obtain an Acknowledgement for orders with a Status of being Enquiry. Only Pre-Orders and Above are valid.", "Acknowledgement Error", False, False)
            End If
        End If

        If bError = False Then
            Cursor.Current = Cursors.WaitCursor
            ' GET THE TYPE FROM THE CUSTOMER
            ' ================================================================================================
            strCustomerType = GetText("s3CUSTOMER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID", "CODE", "s3CUSTOMER.SYSID=" & lblCUSTID.Text)
            ' If Change of Hands its an 'A' change to 'R' Deally as both contain the same config !!! ... see earlier naming of confusion ( PHASE 2 )
            If strCustomerType = "A" Or strCustomerType = "K" Or strCustomerType = "H" Then strCustomerType = "R"

            ' An empty code means the join found no customer type for the customer in lblCUSTID.
            If strCustomerType = "" Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "Cannot get the Customer Type for this Order.", "Customer Type Error", False, False)
            Else
                ' Addresses are looked up only for these five codes. For any other code
                ' strEmailAddr stays empty, and the email step later reports that no address was
                ' found.
                If strCustomerType = "E" Or strCustomerType = "R" Or strCustomerType = "B" Or strCustomerType = "D" Or strCustomerType = "S" Then
                    ' GET THE EMAIL FROM THE CUSTOMER .... for campaigns its the SALES OUTLET EMAIL
                    ' ================================================================================================
                    Dim strSQLString As String = ""
                    Dim rsTemp As New ADODB.Recordset

                    ' Only one query runs. With "email end user" ticked, the customer's own
                    ' invoice address is read. Otherwise the email of the sales outlet linked
                    ' through s3CUSTOMER.RETAILOUTLET is read. If both email options are ticked,
                    ' both use the invoice address.
                    If chkboxEmailEndUser.Checked = True Then
                        strSQLString = "SELECT s3CUSTOMERTYPES.CODE, s3CUSTOMERADDRESSES.EMAIL FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID WHERE (s3CUSTOMER.SYSID = " & lblCUSTID.Text & ") AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"
                    Else
                        strSQLString = "SELECT s3CUSTOMERTYPES.CODE, s3SALESOUTLETS.CUSTOMERNO, s3SALESOUTLETS.ACCOUNTNO, s3SALESOUTLETS.NAME, s3SALESOUTLETSADDRESSES.EMAIL FROM s3SALESOUTLETSADDRESSES RIGHT OUTER JOIN s3SALESOUTLETS ON s3SALESOUTLETSADDRESSES.CUSTOMERID = s3SALESOUTLETS.SYSID LEFT OUTER JOIN s3CUSTOMERTYPES ON s3SALESOUTLETS.TYPE = s3CUSTOMERTYPES.SYSID RIGHT OUTER JOIN s3CUSTOMER AS s3CUSTOMER_1 ON s3SALESOUTLETS.SYSID = s3CUSTOMER_1.RETAILOUTLET WHERE (s3CUSTOMER_1.SYSID = " & lblCUSTID.Text & ")"
                    End If

                    ' A keyset cursor is opened so RecordCount gives a real count. Only the EMAIL
                    ' field of the first row is used.
                    rsTemp.Open(strSQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                    If rsTemp.RecordCount > 0 Then strEmailAddr = s3GBCode.FixNull(rsTemp.Fields("EMAIL").Value)
                    rsTemp.Close()
                    ' The end-user address is copied here, before any pre-order lookup can replace
                    ' strEmailAddr with a staff address.
                    strEndUserAddr = strEmailAddr
                    If chkboxEmailAck.Checked = True Then
                        If strEmailAddr = "" Then
                            bError = True
                            s3GBCode.cMsgBoxOK("Ok", "This Customers Sales Outlet has no Email Address.", "Email Error", False, False)
                        End If
                    End If
                    ' Email End User
                    '****************
                    If chkboxEmailEndUser.Checked = True Then
                        If strEmailAddr = "" Then
                            bError = True
                            s3GBCode.cMsgBoxOK("Ok", "This Customer has no Email Address.", "Email Error", False, False)
                        End If
                    End If
                    ' Adds "E" to the codes folded into "R". For example, a customer of type "E"
                    ' loads the report "ORDACK-R" in the print step.
                    If strCustomerType = "A" Or strCustomerType = "K" Or strCustomerType = "H" Or strCustomerType = "E" Then strCustomerType = "R"
                End If


                ' check to see if an Email of the Pre Order is needed.
                ' ====================================================
                If chkboxEmailAck.Checked = True Then
                    ' For a pre-order, the customer email goes instead to the staff member whose
                    ' USERID owns the order. If that id is 0, the address found earlier is kept.
                    If lOrderStatus = s3GBCode.cnstPREORDER Then
                        Dim lUserID As Long = 0
                        lUserID = GetID("USERID", "s3ORDERS", "SYSID=" & iOrdNo)
                        If lUserID <> 0 Then
                            strEmailAddr = GetText("s3STAFF", "EMAIL", "USERid=" & lUserID.ToString)
                            If strEmailAddr = "" Then
                                bError = True
                                s3GBCode.cMsgBoxOK("Ok", "Cannot Send Pre-Order Acknowledgement to the User as they have no Email Address Setup", "No Email", False, False)
                            End If
                        End If
                    End If
                End If


            End If

        End If

        ' ================================================================================================
        ' Now Print/Email if needed.
        ' ================================================================================================
        If bError = False Then
            ' The button stays disabled during generation to stop a second run from starting. It
            ' is enabled again after the Finally block.
            btnAck.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Dim bReportError As Boolean = False

            Dim RPTView As frmCRView = Nothing
            Dim RPTViewInv As frmCRView = Nothing
            ' Both report documents are declared outside the Try, so the Finally block can close
            ' them.
            Dim crInvRPT, crColRPT As ReportDocument
            Try
                crColRPT = Nothing
                crInvRPT = Nothing

                If chkCollection.Checked = True Then
                    ' The collection note is loaded only for collection orders. Otherwise crColRPT
                    ' stays Nothing, and RPTViewInv is given a Nothing source that is never
                    ' refreshed or printed.
                    crColRPT = s3GBCode.GetReport("COLNOTE", myDad)
                End If
                crInvRPT = s3GBCode.GetReport("ORDACK-" & strCustomerType, myDad)
                ' A report that failed to load skips all output and shows a message naming the
                ' customer type that was used.
                If crInvRPT.IsLoaded = False Then
                    bReportError = True
                End If

                If bReportError = False Then
                    RPTView = New frmCRView
                    ' RPTView carries the acknowledgement and RPTViewInv the collection note.
                    ' Printing goes through these viewers, while email exports straight from the
                    ' report documents.
                    RPTViewInv = New frmCRView

                    RPTView.crRPT.ReportSource = crInvRPT
                    RPTView.crRPT.Zoom(1)

                    RPTViewInv.crRPT.ReportSource = crColRPT
                    RPTViewInv.crRPT.Zoom(1)

                    Dim strSELECTIONSTRING As String = ""
                    strSELECTIONSTRING = ""
                    ' Filters on this order, invoice-flagged addresses, order lines whose
                    ' sEXPLODED is null or false, and a DEFINVOICE that is null or true. The
                    ' acknowledgement uses the table alias s3CUSTOMERADDRESSES_1.
                    strSELECTIONSTRING = "{s3ORDERS.SYSID} = " & iOrdNo.ToString & " AND {s3CUSTOMERADDRESSES_1.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES_1.DEFINVOICE}) or {s3CUSTOMERADDRESSES_1.DEFINVOICE}=true)"
                    RPTView.crRPT.SelectionFormula = strSELECTIONSTRING
                    ' Refreshing applies the selection formula before anything is printed.
                    RPTView.crRPT.RefreshReport()

                    If chkCollection.Checked = True Then
                        Dim strSELECTIONSTRING2 As String = ""
                        strSELECTIONSTRING2 = ""
                        ' Same filter as the acknowledgement, but against the s3CUSTOMERADDRESSES
                        ' table name used by the collection note report.
                        strSELECTIONSTRING2 = "{s3ORDERS.SYSID} = " & iOrdNo.ToString & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES.DEFINVOICE}) or {s3CUSTOMERADDRESSES.DEFINVOICE}=true)"
                        RPTViewInv.crRPT.SelectionFormula = strSELECTIONSTRING2
                        RPTViewInv.crRPT.RefreshReport()
                    End If

                    If chkboxEmailAck.Checked = True Then
                        If strEmailAddr <> "" Then
                            Try
                                If chkCollection.Checked = True Then
                                    ' The ListBox is used only as a list of file paths for
                                    ' SendEmailWithFiles. Both PDFs are named with the order
                                    ' number.
                                    Dim fsEmailFilePath As New ListBox

                                    ' Exports to fixed per-order file names. The wildcard delete
                                    ' at the start clears files left from earlier runs.
                                    crInvRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    crColRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "COLNOTE" & iOrdNo & ".pdf")


                                    fsEmailFilePath.Items.Add(s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    fsEmailFilePath.Items.Add(s3GBCode.cnstFILEPATH & "COLNOTE" & iOrdNo & ".pdf")

                                    s3GBCode.SendEmailWithFiles(s3GBCode.cnstOrdersEmail, strEmailAddr, "Order Acknowledgement/Collection Note for SO" & iOrdNo, "Please do not reply to this email." & vbCrLf & vbCrLf & "Please find attached an Order Acknowledgement/Collection Note for SO" & iOrdNo & " in PDF format.", False, fsEmailFilePath, "")
                                Else
                                    crInvRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    Dim fsEmailFilePath As New System.Net.Mail.Attachment(s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    s3GBCode.SendEmail(s3GBCode.cnstOrdersEmail, strEmailAddr, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & vbCrLf & vbCrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, fsEmailFilePath, "")
                                End If

                                ' Runs only after SendEmailWithFiles or SendEmail returns without
                                ' an exception, so the confirmation and RecChange entry follow a
                                ' completed call.
                                s3GBCode.cMsgBoxOK("Ok", "Email sent to " & strEmailAddr, "Done", False, False)
                                RecChange("Emailed the Order Acknowledgement to Customer.")
                            Catch exp As Exception
                                ' Any exception from exporting, attaching or sending lands here
                                ' and shows the same "busy" message; the actual error is not
                                ' shown.
                                s3GBCode.cMsgBoxOK("Ok", "Cannot Send at this time as a Previous Acknowledgement is being sent. Please wait a few moments and try again.", "Busy", False, False)
                            End Try
                        Else
                            ' Reached when no address was found, including for customer types
                            ' outside the five looked up above.
                            s3GBCode.cMsgBoxOK("Ok", "Cannot find an Email Address for the Customer. Unable to Send Acknowledgement as an Email.", "Email Problem", False, False)
                        End If
                    End If
                    If chkboxEmailMe.Checked = True Then
                        Dim strEMailMeAddr As String = ""
                        ' The "email me" address comes from s3STAFF for the logged-in user, not
                        ' from the order's owner, and is passed through CheckString before the
                        ' empty test.
                        strEMailMeAddr = s3GBCode.FixNull(GetText("s3STAFF", "EMAIL", "USERID=" & Str(myDad.UserId)))
                        strEMailMeAddr = s3GBCode.CheckString(strEMailMeAddr)
                        If strEMailMeAddr <> "" Then
                            Try
                                If chkCollection.Checked = True Then
                                    Dim fsEmailFilePath As New ListBox

                                    ' Repeats the customer-email export and attachment steps,
                                    ' sending to the user's own address instead.
                                    crInvRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    crColRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "COLNOTE" & iOrdNo & ".pdf")


                                    fsEmailFilePath.Items.Add(s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    fsEmailFilePath.Items.Add(s3GBCode.cnstFILEPATH & "COLNOTE" & iOrdNo & ".pdf")

                                    s3GBCode.SendEmailWithFiles(s3GBCode.cnstOrdersEmail, strEMailMeAddr, "Order Acknowledgement/Collection Note for SO" & iOrdNo, "Please do not reply to this email." & vbCrLf & vbCrLf & "Please find attached an Order Acknowledgement/Collection Note for SO" & iOrdNo & " in PDF format.", False, fsEmailFilePath, "")
                                Else
                                    crInvRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    Dim fsEmailFilePath As New System.Net.Mail.Attachment(s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                    s3GBCode.SendEmail(s3GBCode.cnstOrdersEmail, strEMailMeAddr, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & vbCrLf & vbCrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, fsEmailFilePath, "")
                                End If
                                s3GBCode.cMsgBoxOK("Ok", "Email sent to " & strEMailMeAddr, "Done", False, False)
                                ' Each delivery route writes its own RecChange entry, so ticking
                                ' several options records several entries.
                                RecChange("Emailed the Order Acknowledgement to themselves.")
                            Catch exp As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Cannot Send at this time as a Previous Acknowledgement is being sent. Please wait a few moments and try again.", "Busy", False, False)
                            End Try
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "Cannot find an Email Address for you. Unable to Send Acknowledgement as an Email.", "Email Me Problem", False, False)
                        End If
                    End If
                    ' The end-user email always attaches only the acknowledgement, even for
                    ' collection orders.
                    If chkboxEmailEndUser.Checked = True Then
                        If strEndUserAddr <> "" Then
                            Try
                                ' Exports the acknowledgement again, overwriting any copy written
                                ' by the earlier email options.
                                crInvRPT.ExportToDisk(ExportFormatType.PortableDocFormat, s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                Dim fsEmailFilePath As New System.Net.Mail.Attachment(s3GBCode.cnstFILEPATH & "ORDACK" & iOrdNo & ".pdf")
                                s3GBCode.SendEmail(s3GBCode.cnstOrdersEmail, strEndUserAddr, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & vbCrLf & vbCrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, fsEmailFilePath, "")
                                s3GBCode.cMsgBoxOK("Ok", "Email sent to " & strEndUserAddr, "Done", False, False)
                                RecChange("Emailed the Order Acknowledgement to the End User.")
                            Catch exp As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Cannot Send at this time as a Previous Acknowledgement is being sent. Please wait a few moments and try again.", "Busy", False, False)
                            End Try
                        Else
                            ' strEndUserAddr is empty when the customer type skipped the address
                            ' lookup or the invoice address had no email.
                            s3GBCode.cMsgBoxOK("Ok", "Cannot find an Email Address for the End User Customer. Unable to Send Acknowledgement as an Email.", "Email Problem", False, False)
                        End If
                    End If
                    ' The acknowledgement prints first, then the collection note when the order is
                    ' a collection.
                    If chkboxPrintAck.Checked = True Then
                        RPTView.crRPT.PrintReport()
                        If chkCollection.Checked = True Then
                            RPTViewInv.crRPT.PrintReport()
                        End If
                        RecChange("Printed the Order Acknowledgement.")
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "No Report Exists for Customer Type '" & strCustomerType & "'", "Customer Type Problem", False, False)
                End If


            Catch exp As Exception
                ' This outer handler catches failures in loading, previewing and printing. Email
                ' failures are caught by the inner handlers and never reach it.
                Cursor.Current = Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Generating the Order Acknowledgement.", "Error", False, False)
            Finally
                ' Viewers are disposed and reports closed and disposed whether generation
                ' succeeded or not. Each is tested for Nothing, because a report may never have
                ' been loaded.
                If RPTView IsNot Nothing Then RPTView.Dispose()
                If RPTViewInv IsNot Nothing Then RPTViewInv.Dispose()
                If crInvRPT IsNot Nothing Then
                    crInvRPT.Close()
                    crInvRPT.Dispose()
                End If
                If crColRPT IsNot Nothing Then
                    crColRPT.Close()
                    crColRPT.Dispose()
                End If
            End Try
            ' Cursor reset and re-enabling run after the Try block, so they happen after both
            ' success and a caught error.
            Cursor.Current = Cursors.Default
            btnAck.Enabled = True
        End If
    End Sub

End Class
