' Handles the invoice order tree on the invoices form. Right-click selection and a context menu
' mark ticked orders, or all top-level orders, as invoiced in s3ORDERS, and a double-click loads
' one order's header and payments. Order numbers come either from the node text (after the first
' two characters, up to the first "|") or from the node Tag, and they feed SQL criteria and report
' selection formulas. SetInvoiced is called only for orders whose INVOICED column does not read
' "True", and each bulk marking ends by refreshing the tree through btnRefresh. Emailing renders
' invoice reports to PDF files under cnstFILEPATH and sends them to the customer's invoice
' address, or an override address, plus a copy to cnstInvoiceEmailCopy.
Imports System.Data.OleDb
Imports ADODB
Imports System.Net.Mail


Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form


#Region "Invoice Tree and Tab Control"

#Region "Controls"

    ''' <summary>
    ''' Cancelling here blocks ticking any node whose Tag compares equal to "". In VB a Nothing Tag
    ''' also compares equal, so only nodes carrying a non-empty Tag can be ticked for the invoiced
    ''' and email actions.
    ''' </summary>
    Private Sub tvOrds_BeforeCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvOrds.BeforeCheck
        ' Do not allow child nodes to be checked
        If e.Node.Tag = "" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the payments tab for the selected order. Any failure lands in the catch, which
    ''' disables the details panel, including no selected node or node text without a "|".
    ''' </summary>
    Private Sub tvOrds_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvOrds.DoubleClick
        Try
            ' Get just the Order No..
            Dim myOrdNo As String = Mid(tvOrds.SelectedNode.Text, 3, Len(tvOrds.SelectedNode.Text))
            Dim iPos As Int16 = InStr(1, myOrdNo, "|", CompareMethod.Text)
            myOrdNo = Mid(myOrdNo, 1, iPos - 1)

            ' Get the Order Details if Double Clicked...
            tcInvoice.SelectedIndex = 0
            ' Tab 0 is selected and relabelled before loading, so the caption names the order just
            ' chosen even if a load then fails.
            tcInvoice.TabPages(0).Text = "Payments Received SO" & myOrdNo

            ' Show the Customer Info
            GetOrdInfo(myOrdNo)

            ' Get all the Payments
            GetPayments(myOrdNo)

            ' The panel is enabled only after both loads return without an exception.
            pDetails.Enabled = True

        Catch ex As Exception
            pDetails.Enabled = False
            cMsgBoxOK("Ok", "You must Select an Order No to Show the Payments for.", "Error", False, False)

        End Try
    End Sub

    ''' <summary>
    ''' A right click does not move the TreeView selection by itself. Selecting the node under the
    ''' pointer makes the context menu act on the clicked node. Clicking empty space sets
    ''' SelectedNode to Nothing, which cmsTV_Opening detects to disable the single-order item.
    ''' </summary>
    Private Sub tvOrds_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvOrds.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tvOrds.SelectedNode = tvOrds.GetNodeAt(e.X, e.Y)
        End If
    End Sub
#End Region

#Region "Toggle and Set Orders Invoiced"

    Private Sub SetAsInvoicedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetAsInvoicedToolStripMenuItem.Click
        Dim myInvoiced As Boolean = False
        Dim tn As TreeNode
        Dim myMess As String = ""
        Dim bTicked As Boolean = False


        ' Work proceeds only when the confirmation dialog returns 1.
        Dim myResult As Int32 = cMsgBox("Yes", "No", "Are you sure you want to set all the Ticked Orders as Invoiced?", "Please Confirm", False, False)
        If myResult = 1 Then
            Cursor.Current = Cursors.WaitCursor

            ' Go through all the TreeNodes using a Loop
            For Each tn In tvOrds.Nodes
                ' Get the Ticked Status of each node...
                If tn.Checked = True Then
                    bTicked = True
                    ' Reset for each ticked node so an earlier node's invoiced status does not
                    ' carry over.
                    myInvoiced = False
                    ' Get the Order No from the Tag...
                    Dim myOrdNo As String = Mid(tn.Text, 3, Len(tn.Text))
                    Dim iPos As Int16 = InStr(1, myOrdNo, "|", CompareMethod.Text)
                    myOrdNo = Mid(myOrdNo, 1, iPos - 1)

                    ' Get the Invoiced Status of the Order
                    myMess = GetText("INVOICED", "s3ORDERS", "SYSID=" & myOrdNo, myDad)
                    If myMess = "True" Then
                        myInvoiced = True
                    End If

                    If myInvoiced = False Then
                        ' Set the  Order to Invoiced...
                        SetInvoiced(myOrdNo)
                    End If
                End If
            Next

            ' bTicked separates the nothing-ticked case, which skips the refresh entirely.
            If bTicked = False Then
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "No Orders were set as Invoiced as No Orders were Ticked.", "Nothing Ticked", False, False)
            Else
                ' Refresh the Treeview
                btnRefresh.PerformClick()

                ' Refresh the C/Sale if it is showing
                If pOrds.Visible = True Then
                    ' The cash-sale list is re-run only while pOrds is visible, so it shows the
                    ' new invoiced status.
                    btnCsale.PerformClick()
                End If

                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "All Ticked Orders have been set as Invoiced.", "Done", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the ticked version, every root node is processed whatever its tick state, and no
    ''' completion message is shown.
    ''' </summary>
    Private Sub SetAllAsInvoicedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetAllAsInvoicedToolStripMenuItem.Click
        ' Firstly check if all of the TreeNodes are already invoiced, if they are hgighlighted in white, then they can be locked.
        '  If the Treenodes are hgighlighted in Red/Orange/Yellow the First must be set as Invoiced before the next is, and the next etc.

        Dim myResult As Int32 = cMsgBox("Yes", "No", "This will Set All the Main Orders(Highlighted in White) to Invoiced, Some Link Orders may also be changed. Continue?", "Please Confirm", False, False)
        If myResult = 1 Then
            Cursor.Current = Cursors.WaitCursor

            Dim myMess As String = ""

            ' Go through all the TreeNodes using a Loop
            Dim tn As TreeNode
            For Each tn In tvOrds.Nodes
                ' Select the Node
                tvOrds.SelectedNode = tn

                ' Firstly get the Order Ticked status...
                ' Get just the Order No..
                Dim myInvoiced As Boolean = False
                Dim myOrdNo As String = Mid(tn.Text, 3, Len(tn.Text))
                Dim iPos As Int16 = InStr(1, myOrdNo, "|", CompareMethod.Text)
                myOrdNo = Mid(myOrdNo, 1, iPos - 1)

                ' Get the Invoiced Status of the Order
                myMess = GetText("INVOICED", "s3ORDERS", "SYSID=" & myOrdNo, myDad)
                If myMess = "True" Then
                    myInvoiced = True
                End If

                ' Already-invoiced orders are skipped, so running this twice leaves their INVBY
                ' and INVDATE unchanged.
                If myInvoiced = False Then
                    ' Set the Second Order to Invoiced...
                    SetInvoiced(myOrdNo)
                End If
            Next

            ' Refresh the Treeview
            btnRefresh.PerformClick()

            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes four columns of one order in four separate UPDATEs that share one command and its
    ''' single parameter. The statements are not grouped, so an exception partway through leaves the
    ''' earlier columns written and only shows the error message.
    ''' </summary>
    Private Sub SetInvoiced(ByVal myOrdNo As String)
        'Set the Status to s3INVOICED
        Dim myOleCommand As New OleDbCommand
        Dim frmBello As frmBellerophon = myDad
        Dim mysql As String = ""

        Try
            ' CInt throws for non-numeric text, which goes to the catch before any update runs.
            ' OleDb matches "?" placeholders by position, so this one parameter serves each of the
            ' four statements.
            myOleCommand.Parameters.AddWithValue("@SYSID", CInt(myOrdNo))

            mysql = "UPDATE s3ORDERS SET ORDPROGRESS=" & cnstINVOICED & " WHERE SYSID=?"
            myOleCommand.CommandText = mysql
            myOleCommand.Connection = frmBello.myOleConnection
            ' The return value of ExecuteScalar is ignored; it is used only to run the UPDATE.
            myOleCommand.ExecuteScalar()

            mysql = "UPDATE s3ORDERS SET INVOICED='True' WHERE SYSID=?"
            myOleCommand.CommandText = mysql
            myOleCommand.Connection = frmBello.myOleConnection
            myOleCommand.ExecuteScalar()

            ' Str puts a leading space before a non-negative number (Str(5) is " 5"), which the
            ' SQL tolerates.
            mysql = "UPDATE s3ORDERS SET INVBY=" & Str(myDad.UserId) & " WHERE SYSID=?"
            myOleCommand.CommandText = mysql
            myOleCommand.Connection = frmBello.myOleConnection
            myOleCommand.ExecuteScalar()

            ' The timestamp is written as month/day/year text with 24-hour time.
            mysql = "UPDATE s3ORDERS SET INVDATE='" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "' WHERE SYSID=?"
            myOleCommand.CommandText = mysql
            myOleCommand.Connection = frmBello.myOleConnection
            myOleCommand.ExecuteScalar()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Setting the Status of Order '" & myOrdNo & "'to Invoiced.", "Error", False, False)
        End Try

    End Sub

    Private Sub btnShowCollated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowCollated.Click
        ' Show the Collated Invoice...
        Try
            ' The text is read only so that a missing selection throws and reaches the error
            ' message; the value itself is not used.
            Dim myOrdNo As String = tvOrds.SelectedNode.Text

            btnShowCollated.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            ' ShowTab(2) does the work. The cursor and button are restored after it returns.
            ShowTab(2)

            btnShowCollated.Enabled = True
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            cMsgBoxOK("Ok", "You must Select an Order No to Show the Invoice.", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Recomputes the menu items each time the menu opens, based on the node that MouseDown
    ''' selected.
    ''' </summary>
    Private Sub cmsTV_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTV.Opening

        ' Check if Not Invoiced first
        Try
            ' ShowWhoInvoiced receives the selected node's Tag. With no selection, the exception
            ' path puts an error caption on the item instead.
            NotInvoicedToolStripMenuItem.Text = ShowWhoInvoiced(tvOrds.SelectedNode.Tag)
        Catch ex As Exception
            NotInvoicedToolStripMenuItem.Text = "Error Showing Invoiced Details"
        End Try

        ' Check if a Treenode is Selected
        Try
            ' Reading Text probes for a selection the same way: no node throws, and the
            ' single-order item is disabled.
            Dim myStr As String = tvOrds.SelectedNode.Text
            SetAsInvoicedToolStripMenuItem.Enabled = True
        Catch ex As Exception
            SetAsInvoicedToolStripMenuItem.Enabled = False
        End Try

        ' Disable the Set all as Invoiced if there are no Nodes
        If tvOrds.Nodes.Count = 0 Then
            SetAllAsInvoicedToolStripMenuItem.Enabled = False
        Else
            SetAllAsInvoicedToolStripMenuItem.Enabled = True
        End If

        ' Disable the Unset as Invoiced is the Security Clearance is less than 7
        If SetAllAsInvoicedToolStripMenuItem.Enabled = True Then
            If myDad.SecClear >= 7 Then
                UnSetAsInvoicedToolStripMenuItem.Enabled = True
            Else
                UnSetAsInvoicedToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region "Overide and Email and Tick Email"

#Region "Single Email"

    ''' <summary>
    ''' Needs at least two tabs. The selected tab's ToolTipText carries the order number. "0" marks
    ''' a batch tab and "Payments" the payments tab, and each is refused with its own message.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        ' - Single Email - 
        If tcInvoice.TabPages.Count > 1 Then
            If tcInvoice.SelectedTab.ToolTipText <> "0" And tcInvoice.SelectedTab.ToolTipText <> "Payments" Then
                Dim myResult As Int32 = cMsgBox("Yes", "No", "Email Invoice SO" & Trim(tcInvoice.SelectedTab.ToolTipText) & " to the Customer?", "Please Confirm", False, False)
                If myResult = 1 Then
                    Try
                        Cursor.Current = Cursors.WaitCursor

                        ' Which Invoice is it Sale or Collated..
                        Dim iInvType As Int16 = 0
                        ' The first letter of the tab text picks the report: "S" gives 1 (single
                        ' sale) and "C" gives 2 (collated). Any other letter leaves 0.
                        If Mid(tcInvoice.SelectedTab.Text, 1, 1) = "S" Then iInvType = 1
                        If Mid(tcInvoice.SelectedTab.Text, 1, 1) = "C" Then iInvType = 2

                        EmailInvoice(tcInvoice.SelectedTab.ToolTipText, iInvType)

                        Cursor.Current = Cursors.Default

                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Sending the Email.", "Error", False, False)
                    End Try
                End If
            Else
                If tcInvoice.SelectedTab.ToolTipText <> "Payments" Then
                    cMsgBoxOK("Ok", "Cannot Send a Batch Invoice as an Email as it can contain many different customers.", "Error", False, False)
                Else
                    cMsgBoxOK("Ok", "You must Select a Tab with a Generated Invoice first.", "Error", False, False)
                End If
            End If
        Else
            cMsgBoxOK("Ok", "You must Generate an Invoice first before you can Email it.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Renders the invoice report for one order, exports it to PDF and mails it to the customer and
    ''' the copy address. The report setup above the Try runs outside its handler, so failures there
    ''' reach btnEmail_Click's catch.
    ''' </summary>
    Private Sub EmailInvoice(ByVal myOrdNo As String, ByVal iInvType As Int16)

        Dim myCrRPT As New frmCRView
        Dim myDataRPT As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

        ' Get the SaleInvoiceRPT Document..
        If iInvType = 1 Then myDataRPT = GetReport("INVOICE", myDad)
        If iInvType = 2 Then myDataRPT = GetReport("INVOICECOLLATED", myDad)

        Dim myRPTFormula As String = ""
        If iInvType = 1 Then
            ' The selection keeps one order, only rows from the customer address flagged
            ' INVOICE='Y', and only detail lines whose sEXPLODED is null or false.
            myRPTFormula = "{s3ORDERS.SYSID} = " & myOrdNo & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
        End If

        ' Collated Report
        If iInvType = 2 Then
            ' The collated version also takes orders whose LINKORDER points at this one. For 1234,
            ' order 1234 and every order linked to 1234 appear on one invoice.
            myRPTFormula = "({s3ORDERS.SYSID} = " & myOrdNo & " OR {s3ORDERS.LINKORDER} = " & myOrdNo & ") AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
        End If

        ' The report is bound to a viewer form that is never shown, given the selection formula
        ' and refreshed before the export below.
        myCrRPT.crRPT.ReportSource = myDataRPT
        myCrRPT.crRPT.Zoom(1)

        myCrRPT.crRPT.SelectionFormula = myRPTFormula
        myCrRPT.crRPT.RefreshReport()
        Try

            Dim sToEmailAddress As String = ""
            Dim sToCustName As String = ""
            Dim myCustIDStr As String

            ' The customer is found through the order's CUSTID. The name is used only in the copy
            ' email's text.
            Dim myCustID As Long = GetID("CUSTID", "s3ORDERS", "SYSID=" & myOrdNo, myDad)
            myCustIDStr = myCustID.ToString
            sToCustName = GetText("NAME", "s3CUSTOMER", "SYSID=" & myCustIDStr, myDad)

            ' When the override is ticked, the typed address replaces the customer's invoice
            ' address for this send. The copy still goes to cnstInvoiceEmailCopy.
            If chkOveride.Checked Then
                sToEmailAddress = txtOverideEmail.Text
            Else
                ' The address comes from the customer address row flagged INVOICE='Y'. An empty
                ' result means no email is sent.
                sToEmailAddress = GetText("EMAIL", "s3CUSTOMERADDRESSES", "CUSTOMERID=" & myCustIDStr & " AND " & "INVOICE='Y'", myDad)
            End If

            ' Check if the Email Address Has an Email...
            If sToEmailAddress <> "" Then
                ' Every single email exports to the same fixed file, s3INVOICE.pdf.
                myDataRPT.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, cnstFILEPATH & "s3INVOICE.pdf")
                ' Two Attachment objects are opened on the same file so each SendEmail call gets
                ' its own.
                Dim att As New System.Net.Mail.Attachment(cnstFILEPATH & "s3INVOICE.pdf")
                Dim attCust As New System.Net.Mail.Attachment(cnstFILEPATH & "s3INVOICE.pdf")

                SendEmail(cnstOrdersEmail, sToEmailAddress, "Invoice SO" & Trim(myOrdNo), "Please find attached your invoice.", False, attCust, "")

                ' The copy names the sending user from lbluser and the customer the invoice went
                ' to.
                SendEmail(cnstOrdersEmail, cnstInvoiceEmailCopy, "Invoice Copy SO" & Trim(myOrdNo), "This is to confirm that " & myDad.lbluser.Text & " has emailed the attached invoice to '" & sToCustName & "'." & vbCrLf & vbCrLf & "Please use this copy for your records.", False, att, "")
                cMsgBoxOK("Ok", "The Email was Sent to the Customer.", "Success", False, False)
            Else
                cMsgBoxOK("Ok", "Cannot Send Email as the Customer has no Email Address Setup.", "No Email Address", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Sending the Email." & vbCrLf & ex.Message, "Error", False, False)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The override text box is editable only while the box is ticked, and its colour shows that
    ''' state.
    ''' </summary>
    Private Sub chkOveride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOveride.CheckedChanged
        txtOverideEmail.Enabled = chkOveride.Checked
        If chkOveride.Checked = True Then
            txtOverideEmail.BackColor = Color.Honeydew
        Else
            txtOverideEmail.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Sends the invoices of all ticked orders in one email, but only when they all belong to one
    ''' customer.
    ''' </summary>
    Private Sub btnEmailTicked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailTicked.Click
        ' - Ticked Email - 
        ' 1) Check All the Ticked Orders are for only one Customer..
        ' 2) Get the Email Address..
        ' 3) Get all of the Invoices for each Order Ticked(Saved as a Temp File probably...)
        ' 4) Populate an Attachment Object and load up the Temp Files
        ' 5) Send the Email with the Attachments
        Dim bCheck As Boolean = False
        Dim myErr As Int16 = 0
        Dim myCustID As Long = 0
        Dim bFirst As Boolean = False
        Dim tn As TreeNode

        ' Go through all the TreeNodes using a Loop
        Dim bTicked As Boolean = False
        ' The first ticked node's customer becomes the reference. The loop stops at the first
        ' ticked node with a different CUSTID and sets myErr 2. With ticked orders for customers
        ' 10, 10 and 12, it stops at the third.
        For Each tn In tvOrds.Nodes
            If tn.Checked = True Then
                bTicked = True
                Dim myNewCustID As Long = GetID("CUSTID", "s3ORDERS", "SYSID=" + tn.Tag, myDad)
                If bFirst = False Then
                    myCustID = myNewCustID
                    bFirst = True
                End If
                If myCustID <> myNewCustID Then
                    bCheck = True
                    myErr = 2
                    Exit For
                End If
            End If
        Next

        ' If no Tickets are Ticked return False...
        If bTicked = False Then
            ' No ticked nodes gives myErr 1, which has its own message.
            bCheck = True
            myErr = 1
        End If
        If bCheck = True Then
            If myErr = 1 Then
                cMsgBoxOK("Ok", "There are no Invoices Ticked.", "Email Error", False, False)
            End If
            If myErr = 2 Then
                cMsgBoxOK("Ok", "You cannot Send the Ticked Invoices as an Email as you have Selected more than one Customer.", "Email Error", False, False)
            End If
        End If

        ' Export and sending happen only with a single customer and a confirmed dialog.
        If bCheck = False Then
            Dim myResult As Int32 = cMsgBox("Yes", "No", "Send the Ticked Invoices to the Customer?", "Please Confirm", False, False)
            If myResult = 1 Then
                Cursor.Current = Cursors.WaitCursor
                btnEmailTicked.Enabled = False
                Try

                ' The ListBox is never shown. Its Items hold the PDF paths handed to
                ' SendEmailWithFiles.
                Dim myList As New ListBox

                Dim invPath As String = ""
                Dim myPageCount As Int16 = 0
                Dim bPages As Boolean = False
                Dim myCustOrdNo As String = ""
                Dim myOrdText As String = "Invoice Copy "

                ' Next Loop through the Ticked Tree nodes and create an Invoice for each Tickednode.
                For Each tn In tvOrds.Nodes
                    ' A second pass over the same root nodes exports each ticked order to its own
                    ' PDF through EmailandCreate.
                    If tn.Checked = True Then
                        invPath = EmailandCreate(tn.Tag)
                        ' Any ticked order identifies the customer, because the first loop ensured
                        ' they all share a CUSTID. The last one is kept.
                        myCustOrdNo = tn.Tag
                        myList.Items.Add(invPath)
                        bPages = True
                        ' The subject accumulates entries. Orders 1001 and 1002 give "Invoice Copy
                        ' SO1001, SO1002, ".
                        myOrdText = myOrdText + "SO" + tn.Tag + ", "
                    End If
                Next

                If bPages = True Then
                    Dim sToEmailAddress As String = ""
                    Dim sToCustName As String = ""
                    Dim myCustIDStr As String

                    ' The customer is looked up from the kept order and its name is used only in
                    ' the copy's text.
                    Dim myOrdCustID As Long = GetID("CUSTID", "s3ORDERS", "SYSID=" & myCustOrdNo, myDad)
                    myCustIDStr = myOrdCustID.ToString
                    sToCustName = GetText("NAME", "s3CUSTOMER", "SYSID=" & myCustIDStr, myDad)

                    ' The override address, when ticked, again replaces the customer's invoice
                    ' address for the customer message only.
                    If chkOveride.Checked Then
                        sToEmailAddress = txtOverideEmail.Text
                    Else
                        sToEmailAddress = GetText("EMAIL", "s3CUSTOMERADDRESSES", "CUSTOMERID=" & myCustIDStr & " AND " & "INVOICE='Y'", myDad)
                    End If

                    ' Check if the Email Address Has an Email...
                    If sToEmailAddress <> "" Then
                        ' Remove Last 2 Characters
                        myOrdText = Mid(myOrdText, 1, Len(myOrdText) - 2)

                        ' The Multiple Orders to Send Has been created so Send it now...
                        SendEmailWithFiles(cnstOrdersEmail, sToEmailAddress, myOrdText, "Please find attached your invoices.", False, myList, "")

                        ' The copy carries the same subject and the same list of files as the
                        ' customer email.
                        SendEmailWithFiles(cnstOrdersEmail, cnstInvoiceEmailCopy, myOrdText, "This is to confirm that " & myDad.lbluser.Text & " has emailed the attached invoices to '" & sToCustName & "'." & vbCrLf & vbCrLf & "Please use this copy for your records.", False, myList, "")

                        ' The cursor and the button are restored on each exit path: success, no
                        ' address, and the catch.
                        Cursor.Current = Cursors.Default
                        btnEmailTicked.Enabled = True

                        cMsgBoxOK("Ok", "The Email with the Ticked Invoices were sent to the Customer.", "Success", False, False)
                    Else
                        ' With no address nothing is sent, but the PDFs already exported stay on
                        ' disk.
                        btnEmailTicked.Enabled = True
                        cMsgBoxOK("Ok", "Cannot Send Email as the Customer has no Email Address Setup.", "No Email Address", False, False)
                    End If
                End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    btnEmailTicked.Enabled = True
                    cMsgBoxOK("Ok", "There was an Error Sending the Email." & vbCrLf & ex.Message, "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exports the sale invoice for one order to a file named after its number and returns the
    ''' path. Order 1234 gives cnstFILEPATH &amp; "s3InvSO1234.pdf". Each order gets a distinct
    ''' file, so several can be attached to one email. It uses the same selection formula as the
    ''' single sale invoice in EmailInvoice.
    ''' </summary>
    Private Function EmailandCreate(ByVal myOrdNo As String) As String
        Dim myPath As String = cnstFILEPATH & "s3InvSO" & myOrdNo & ".pdf"
        Dim myCrRPT As New frmCRView
        Dim myDataRPT As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

        myDataRPT = GetReport("INVOICE", myDad)

        Dim myRPTFormula As String = ""
        myRPTFormula = "{s3ORDERS.SYSID} = " & myOrdNo & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

        myCrRPT.crRPT.ReportSource = myDataRPT
        ' The viewer form is never shown. It only applies the selection formula and refreshes the
        ' report before the export.
        myCrRPT.crRPT.Zoom(1)

        myCrRPT.crRPT.SelectionFormula = myRPTFormula
        myCrRPT.crRPT.RefreshReport()

        ' Save it as the myPath file...
        myDataRPT.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, myPath)

        Return myPath
    End Function

#End Region

#End Region

#Region "Order Info for Batched"

    ''' <summary>
    ''' The last RIGHT OUTER JOIN keeps rows from the s3ORDERINFO side. With the WHERE on
    ''' s3ORDERS.SYSID, an order that has no s3ORDERINFO row returns no record, and the text boxes
    ''' are cleared.
    ''' </summary>
    Private Sub GetOrdInfo(ByVal myOrd As String)
        ' Despite its name, myErr holds the SQL text that is opened below.
        Dim myErr As String = ""
        Dim myRS As New ADODB.Recordset

        myErr = "SELECT s3ORDERS.SYSID, s3CUSTOMER.NAME, s3ORDERINFO.sCUSTREF," _
                       & " s3ORDERS.ORDDATE, s3ORDERINFO.sACTDATE, s3COLOURS.cNAME," _
                       & " s3RANGES.rRANGENAME, s3ORDERPRICE.sPAYOPT" _
                       & " FROM s3CUSTOMER RIGHT OUTER JOIN s3ORDERPRICE RIGHT" _
                       & " OUTER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO =" _
                       & " s3ORDERS.SYSID ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID" _
                       & " RIGHT OUTER JOIN s3RANGES RIGHT OUTER JOIN" _
                       & " s3ORDERINFO ON s3RANGES.SYSID = s3ORDERINFO.sDEFRANGE" _
                       & " LEFT OUTER JOIN s3COLOURS ON" _
                       & " s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID ON" _
                       & " s3ORDERS.SYSID = s3ORDERINFO.sORDERID" _
                       & " WHERE s3ORDERS.SYSID = " & myOrd

        Try
            ' A keyset cursor is used so RecordCount returns the real row count. A forward-only
            ' cursor would report -1.
            myRS.Open(myErr, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' Zero rows clears every field, so the previous order's details do not linger.
            If myRS.RecordCount > 0 Then

                myRS.MoveFirst()
                txtCustName.Text = FixNull(myRS.Fields("NAME").Value)
                txtCustRef.Text = FixNull(myRS.Fields("sCUSTREF").Value)

                ' SYSID is assigned directly, since the WHERE clause guarantees it matches the
                ' requested order.
                txtOrdNo.Text = myRS.Fields("SYSID").Value
                txtDefRange.Text = FixNull(myRS.Fields("rRANGENAME").Value)
                txtDefCarcass.Text = FixNull(myRS.Fields("cNAME").Value)
                txtOrdDate.Text = FixNull(Format(myRS.Fields("ORDDATE").Value, "dd/MM/yyyy HH:mm"))
                ' sACTDATE is checked for DBNull before Format, so a missing delivery date shows
                ' empty.
                If myRS.Fields("sACTDATE").Value Is DBNull.Value Then
                    txtDelDate.Text = ""
                Else
                    txtDelDate.Text = FixNull(Format(myRS.Fields("sACTDATE").Value, "dd/MM/yyyy"))
                End If
                cboxPayOpts.Text = FixNull(myRS.Fields("sPAYOPT").Value)

            Else
                txtCustName.Text = ""
                txtCustRef.Text = ""
                txtOrdNo.Text = ""
                txtDefRange.Text = ""
                txtDefCarcass.Text = ""
                txtOrdDate.Text = ""
                txtDelDate.Text = ""
                cboxPayOpts.Text = ""
            End If
            myRS.Close()
        Catch ex As Exception
            ' The recordset is closed only if Open succeeded, because closing an unopened
            ' recordset would raise a second error.
            If myRS.State = ObjectStateEnum.adStateOpen Then myRS.Close()
            cMsgBoxOK("Ok", "There was an Error Retrieving the Order Information.", "Error", False, False)
        End Try

    End Sub

#End Region

End Class
