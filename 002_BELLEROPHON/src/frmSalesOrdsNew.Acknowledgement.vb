' Produces an order acknowledgement for the current sales order, and optionally a collection note,
' as Crystal Reports documents, then prints them and/or emails them as PDFs. The acknowledgement
' button handler first checks the order: an option must be ticked, the status must be past
' enquiry, and the customer type must be known. It then works out a recipient address from the
' radio group, builds both reports with selection formulas, and sends or prints them. When the
' order has a current revision, the exported PDF is also stored in the document table as the
' current version. The email tick box controls whether the option group can be used.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports ADODB
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Net.Mail

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each check below only runs while bError is still False, so the first failed check shows its
    ''' message and ends the handler. The recipient option group is read by index: 0 sends to the
    ''' logged-in user, 1 to the sales outlet (or the order's staff user for pre-orders), and 2 to
    ''' the end-user customer.
    ''' </summary>
    Private Sub btnAck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAck.Click
        Dim bError As Boolean = False
        Dim iKilled As Long = 0
        Dim sCustType, sEmailAddress As String
        Dim bManualKill As Boolean
        sCustType = ""
        sEmailAddress = ""
        bManualKill = False

        'first delete any OrderAck PDFs - which could have been left by a failed Email
        Try
            ' Kill accepts wildcards and throws when nothing matches. The empty Catch blocks stop
            ' a clean folder from aborting the run, so old files from an earlier failed send are
            ' cleared before new ones are written.
            Kill(cnstFILEPATH + "ORDACK*.pdf")
        Catch ex As Exception

        End Try
        Try
            Kill(cnstFILEPATH + "COLNOTE*.pdf")
        Catch ex As Exception

        End Try

        If (Not bError) Then
            If (chkboxPrintAck.Checked = False) And (chkboxAckEmail.Checked = False) Then
                bError = True
                cMsgBoxOK("Ok", "You must tick at least one of the Acknowledgement options.", "Acknowledgement Error", False, False)
            End If
        End If

        If Not bError Then
            ' iKilled holds the order's ORDSTATUS value. It is reused further down to spot
            ' pre-orders.
            iKilled = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)
            If iKilled = cnstENQORDER Then
                bError = True
                cMsgBoxOK("Ok", "You can't obtain an Acknowledgement for orders with a Status of being Enquiry. Only Pre-Orders and Above are valid.", "Acknowledgement Error", False, False)
            End If
        End If

        If (Not bError) Then
            Cursor.Current = Cursors.WaitCursor
            'now check the Customer Type - only Prime are excluded
            sCustType = GetText("s3CUSTOMER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID", _
                         "CODE", "s3CUSTOMER.SYSID=" & Me.lblCUSTID.Text)
            ' The type code also picks the report layout later, as "ORDACK-" plus the code. An
            ' empty code therefore stops the process here.
            If sCustType = "" Then
                bError = True
                cMsgBoxOK("Ok", "Cannot get the Customer Type for this Order.", "Customer Type Error", False, False)
            Else
                ' Quotes in the type code are doubled so it can sit inside the SQL literal.
                ' Addresses are only looked up and checked when the type's bACKCHECK flag is set;
                ' otherwise sEmailAddress stays empty, and the email branches below report a
                ' missing address.
                If GetBool("bACKCHECK", "s3CUSTOMERTYPES", "CODE='" & Replace(sCustType, "'", "''") & "'", myDad) Then
                    Dim sCommand As String = ""
                    Dim recEmail As New Recordset
                    'Need to get the email address of the INVOICE address for this customer (or outlet if branch Sales).
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 2 Then
                        'customer is the End User Address
                        sCommand = "SELECT s3CUSTOMERTYPES.CODE, s3CUSTOMERADDRESSES.EMAIL FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN " & _
                                    "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
                                    "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID WHERE (s3CUSTOMER.SYSID = " & lblCUSTID.Text & ") " & _
                                    "AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"
                    Else
                        'customer should be the Outlet Address Invoice Address
                        'This was all working before the Prime type was introduced, it has taken quite a while to work out.
                        sCommand = "SELECT s3CUSTOMERTYPES.CODE, s3SALESOUTLETS.CUSTOMERNO, s3SALESOUTLETS.ACCOUNTNO, s3SALESOUTLETS.NAME, " & _
                            "s3SALESOUTLETSADDRESSES.EMAIL FROM s3SALESOUTLETSADDRESSES RIGHT OUTER JOIN " & _
                            "s3SALESOUTLETS ON s3SALESOUTLETSADDRESSES.CUSTOMERID = s3SALESOUTLETS.SYSID LEFT OUTER JOIN " & _
                            "s3CUSTOMERTYPES ON s3SALESOUTLETS.TYPE = s3CUSTOMERTYPES.SYSID RIGHT OUTER JOIN " & _
                            "s3CUSTOMER AS s3CUSTOMER_1 ON s3SALESOUTLETS.SYSID = s3CUSTOMER_1.RETAILOUTLET " & _
                            "WHERE (s3CUSTOMER_1.SYSID = " & Me.lblCUSTID.Text & ")"
                    End If

                    ' A keyset cursor is used so that RecordCount returns a real count for the
                    ' check below. Only the first row's EMAIL is used; with no rows the address
                    ' stays empty.
                    recEmail.Open(sCommand, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If recEmail.RecordCount > 0 Then
                        sEmailAddress = FixNull(recEmail.Fields("EMAIL").Value)
                    End If
                    recEmail.Close()
                    ' An address check is made only for the option chosen (1 is outlet, 2 is end
                    ' user); option 0 looks up the user's own address later, at send time.
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 1 Then
                        If sEmailAddress = "" Then
                            bError = True
                            cMsgBoxOK("Ok", "This Customers Sales Outlet has no Email Address.", "Email Error", False, False)
                        End If
                    End If
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 2 Then
                        If sEmailAddress = "" Then
                            bError = True
                            cMsgBoxOK("Ok", "This Customer has no Email Address.", "Email Error", False, False)
                        End If
                    End If
                End If

                ' For a pre-order sent with the outlet option, the outlet address is replaced by
                ' the email of the staff user who owns the order. This runs whether or not
                ' bACKCHECK was set. If the order has no USERID (0), the outlet address is kept.
                If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 1 Then
                    If iKilled = cnstPREORDER Then
                        Dim lOrdUserID As Long = 0
                        lOrdUserID = GetID("USERID", "s3ORDERS", "SYSID=" & iOrdNo)
                        If lOrdUserID <> 0 Then
                            sEmailAddress = GetText("s3STAFF", "EMAIL", "USERid=" & lOrdUserID.ToString)
                            If sEmailAddress = "" Then
                                bError = True
                                cMsgBoxOK("Ok", "Cannot Send Pre-Order Acknowledgement to the User as they have no Email Address Setup", "No Email", False, False)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If Not bError Then
            ' The button stays disabled while the reports are built and sent. It is re-enabled
            ' after the Try block, so it comes back even when an error is caught.
            Me.btnAck.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Try
                Dim b As Boolean = False
                Dim RptOrdack As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
                Dim RptColNotes As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
                'get collection note instance
                If chkCollection.Checked Then RptColNotes = GetReport("COLNOTE", myDad)
                'get Order acknowledgement instance
                RptOrdack = GetReport("ORDACK-" & sCustType, myDad)

                ' GetReport found no layout for this customer type, so b skips the whole build and
                ' falls through to the "No Report Exists" message.
                If Not RptOrdack.IsLoaded Then b = True
                If Not b Then
                    Dim frmView As New frmCRView
                    ' Both viewers are always created. frmView2 only gets a real report when the
                    ' collection note is ticked; otherwise its source is Nothing and it is never
                    ' refreshed or printed.
                    Dim frmView2 As New frmCRView
                    Dim sSelectionFormula As String

                    frmView.crRPT.ReportSource = RptOrdack
                    frmView.crRPT.Zoom(1)
                    frmView2.crRPT.ReportSource = RptColNotes
                    frmView2.crRPT.Zoom(1)
                    sSelectionFormula = ""

                    ' The filter keeps this order's lines that are not exploded, joined to invoice
                    ' addresses whose default-invoice flag is null or true. The acknowledgement
                    ' filters on the aliased table s3CUSTOMERADDRESSES_1, while the collection
                    ' note below filters on s3CUSTOMERADDRESSES directly.
                    sSelectionFormula = "{s3ORDERS.SYSID} = " & iOrdNo.ToString & " AND " & _
                                            "{s3CUSTOMERADDRESSES_1.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES_1.DEFINVOICE}) or {s3CUSTOMERADDRESSES_1.DEFINVOICE}=true)"
                    frmView.crRPT.SelectionFormula = sSelectionFormula
                    frmView.crRPT.RefreshReport()
                    If chkCollection.Checked Then
                        Dim sSelectionFormula2 As String = ""
                        sSelectionFormula2 = "{s3ORDERS.SYSID} = " & iOrdNo.ToString & " AND " & _
                                             "{s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES.DEFINVOICE}) or {s3CUSTOMERADDRESSES.DEFINVOICE}=true)"
                        frmView2.crRPT.SelectionFormula = sSelectionFormula2
                        frmView2.crRPT.RefreshReport()
                    End If

                    ' Option 1 sends to the outlet or pre-order address found during validation.
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 1 Then
                        'Export the report as a pdf and send by email
                        'TO Outlet Email Address
                        If sEmailAddress <> "" Then
                            Try
                                'if chkbox checked send collection note too
                                If chkCollection.Checked Then
                                    ' With a collection note, both PDFs are passed to
                                    ' SendEmailWithFiles as path strings held in a ListBox.
                                    ' Without one, a single Attachment is passed to SendEmail
                                    ' instead. For order 1234 the files are ORDACK1234.pdf and
                                    ' COLNOTE1234.pdf in cnstFILEPATH.
                                    Dim FilesList As New ListBox
                                    RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    RptColNotes.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "COLNOTE" + iOrdNo + ".pdf")
                                    ' bManualKill records that the acknowledgement PDF is already
                                    ' on disk. The print branch then does not export it a second
                                    ' time.
                                    bManualKill = True
                                    FilesList.Items.Add(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    FilesList.Items.Add(cnstFILEPATH + "COLNOTE" + iOrdNo + ".pdf")
                                    SendEmailWithFiles(cnstOrdersEmail, sEmailAddress, "Order Acknowledgement/Collection Note for SO" & iOrdNo, "Please do not reply to this email." & ControlChars.CrLf & _
                                    ControlChars.CrLf & "Please find attached an Order Acknowledgement/Collection Note for SO" & iOrdNo & " in PDF format.", False, FilesList, "")
                                Else
                                    RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    bManualKill = True
                                    ' Any failure in exporting, attaching or sending falls to the
                                    ' Catch, which shows the error's own message.
                                    ' RecChange is then not logged.
                                    Dim attTest As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    SendEmail(cnstOrdersEmail, sEmailAddress, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & ControlChars.CrLf & _
                                    ControlChars.CrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, attTest, "")
                                End If
                                ' The confirmation and the RecChange log entry come only after a
                                ' send that did not throw.
                                cMsgBoxOK("Ok", "Email sent to " & sEmailAddress, "Done", False, False)
                                RecChange("Emailed the Order Acknowledgement to Customer.")
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Cannot Send the Acknowledgement: " & ex.Message, "Email Error", False, False)
                            End Try
                        Else
                            cMsgBoxOK("Ok", "Cannot find an Email Address for the Customer. Unable to Send Acknowledgement as an Email.", "Email Problem", False, False)
                        End If
                    End If
                    ' Option 0 emails the logged-in user, using their staff record. The address is
                    ' looked up here rather than during validation, so a missing address only
                    ' shows a message and does not stop printing below.
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 0 Then
                        Dim sEmailMeAddress As String = ""
                        sEmailMeAddress = FixNull(GetText("s3STAFF", "EMAIL", "USERID=" & Str(myDad.UserId)))
                        sEmailMeAddress = CheckString(sEmailMeAddress)
                        'we can email ourselves the SO as long as we have an email in Staffmaint
                        If sEmailMeAddress <> "" Then
                            Try
                                If chkCollection.Checked Then
                                    Dim FilesList As New ListBox
                                    RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    RptColNotes.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "COLNOTE" + iOrdNo + ".pdf")
                                    bManualKill = True
                                    FilesList.Items.Add(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    FilesList.Items.Add(cnstFILEPATH + "COLNOTE" + iOrdNo + ".pdf")
                                    SendEmailWithFiles(cnstOrdersEmail, sEmailMeAddress, "Order Acknowledgement/Collection Note for SO" & iOrdNo, "Please do not reply to this email." & ControlChars.CrLf & _
                                    ControlChars.CrLf & "Please find attached an Order Acknowledgement/Collection Note for SO" & iOrdNo & " in PDF format.", False, FilesList, "")
                                Else
                                    RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    bManualKill = True
                                    Dim attTest As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                    SendEmail(cnstOrdersEmail, sEmailMeAddress, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & ControlChars.CrLf & _
                                   ControlChars.CrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, attTest, "")
                                End If
                                cMsgBoxOK("Ok", "Email sent to " & sEmailMeAddress, "Done", False, False)
                                RecChange("Emailed the Order Acknowledgement to themselves.")
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Cannot Send the Acknowledgement: " & ex.Message, "Email Error", False, False)
                            End Try
                        Else
                            cMsgBoxOK("Ok", "Cannot find an Email Address for you. Unable to Send Acknowledgement as an Email.", "Email Me Problem", False, False)
                        End If
                    End If
                    ' The end-user option never attaches a collection note, even when that box is
                    ' ticked.
                    If chkboxAckEmail.Checked = True And rgAckOpts.SelectedIndex = 2 Then
                        'to End User Email Address 
                        If sEmailAddress <> "" Then
                            Try
                                RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                bManualKill = True
                                Dim attTest As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                                SendEmail(cnstOrdersEmail, sEmailAddress, "Order Acknowledgement for SO" & iOrdNo, "Please do not reply to this email." & ControlChars.CrLf & _
                                ControlChars.CrLf & "Please find attached an Order Acknowledgement for SO" & iOrdNo & " in PDF format.", False, attTest, "")
                                cMsgBoxOK("Ok", "Email sent to " & sEmailAddress, "Done", False, False)
                                RecChange("Emailed the Order Acknowledgement to the End User.")
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Cannot Send the Acknowledgement: " & ex.Message, "Email Error", False, False)
                            End Try
                        Else
                            cMsgBoxOK("Ok", "Cannot find an Email Address for the End User Customer. Unable to Send Acknowledgement as an Email.", "Email Problem", False, False)
                        End If
                    End If
                    ' Printing runs after any emailing, from the viewers already refreshed with
                    ' their selection formulas. So one click can both email and print.
                    If chkboxPrintAck.Checked = True Then
                        frmView.crRPT.PrintReport()
                        'need to test if the printer has been assigned if we want a Collection note
                        If chkCollection.Checked = True Then
                            frmView2.crRPT.PrintReport()
                        End If
                        RecChange("Printed the Order Acknowledgement.")

                        Dim lVer As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")

                        ' If the order has a current revision, the PDF is exported now, unless an
                        ' email branch already did so, so the document store below has a file to
                        ' upload.
                        If lVer <> 0 Then
                            If Not bManualKill Then RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                        End If

                    End If

                    ' This repeats the revision lookup so the document-store step also runs when
                    ' only emailing. File.Exists covers the case where neither email nor print
                    ' exported the PDF.
                    Dim iODChangeVersion As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                    If iODChangeVersion <> 0 Then
                        If Not System.IO.File.Exists(cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf") Then RptOrdack.ExportToDisk(ExportFormatType.PortableDocFormat, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf")
                        Dim sFields As String = "SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, "
                        sFields += "refNum, linkID, bCurrentVer"
                        Dim sValues As String
                        ' The new row gets a fresh seed ID and the next revision number for this
                        ' file name. The upload time is written as MM/dd/yyyy HH:mm. refNum stores
                        ' the order's current revision number, and linkID stores the order number.
                        Dim lNewID As Long = GetNewSeed(myDad)
                        Dim iRevisionNumber As Integer = getNextRevisionNumber("ORDACK" + iOrdNo + ".pdf", Me.myDad, 0)
                        sValues = lNewID.ToString + ",'ORDACK" + iOrdNo + ".pdf','.pdf'," + iRevisionNumber.ToString + ",'"
                        sValues += (Format(Now, "MM/dd/yyyy HH:mm")) & "'," & myDad.UserId.ToString & ",'Sales Order'," + iODChangeVersion.ToString + "," + iOrdNo + ","
                        sValues += "'True'"
                        SaveData("agDOCUMENTSTORE", sFields, sValues)
                        ' The PDF bytes are loaded into the row's rDOCUMENT column after the row
                        ' exists, because PutFileIntoDB finds the row by the new ID.
                        PutFileIntoDB("rDOCUMENT", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID=" & lNewID.ToString, cnstFILEPATH + "ORDACK" + iOrdNo + ".pdf", Me.myDad)
                        ' All other store rows linked to this order are marked as not current.
                        ' Because the new ID is excluded, only the row just saved stays current.
                        UpdateData("agDOCUMENTSTORE", "bCURRENTVER", "'False'", "LINKID=" & iOrdNo & " AND SYSDOCUMENTSTOREID<>" & lNewID.ToString)
                    End If
                    frmView.Dispose()
                    frmView2.Dispose()
                Else
                    cMsgBoxOK("Ok", "No Report Exists for Customer Type '" & sCustType & "'", "Customer Type Problem", False, False)
                End If
                ' The acknowledgement report is always closed. The collection note exists only
                ' when that box was ticked, hence the Nothing check.
                RptOrdack.Close()
                RptOrdack.Dispose()
                If RptColNotes IsNot Nothing Then
                    RptColNotes.Close()
                    RptColNotes.Dispose()
                End If

            Catch ex As Exception
                ' Any failure in building, refreshing or printing ends here with a general
                ' message. Email failures are caught earlier, in their own branches.
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was an Error Generating the Order Acknowledgement.", "Error", False, False)
            End Try
            Cursor.Current = Cursors.Default
            Me.btnAck.Enabled = True
        End If

    End Sub

    Private Sub chkboxAckEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAckEmail.CheckedChanged
        ' The recipient options are only usable while email is ticked. Their SelectedIndex is read
        ' only together with chkboxAckEmail.Checked.
        Me.rgAckOpts.Enabled = chkboxAckEmail.Checked
    End Sub
End Class
