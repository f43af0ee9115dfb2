' Loads the line items of the purchase order selected in lviewPOList into lviewItems and colours
' the main heading by the furthest status found. It also builds that order as a Crystal report to
' print, to email as a PDF or to fax, and reads the current user's credit limit. GetItemPODetails
' and CreateCrystalPO both take the PO number from the first column of the first selected row of
' lviewPOList, so a row must be selected before either runs. CreateCrystalPO relies on
' IsContinuous and ReqCoverNote to choose the report layout, and may call itself once to produce a
' cover note first. It shares the class fields bCreateErr and fname, and UserCreditLimit fills
' myUserCreditLimit.
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lviewItems with one row per s3POLINE record of the selected PO. The first column
    ''' holds the pAUTH value, and the heading label ends up showing a colour and text for the PO as
    ''' a whole.
    ''' </summary>
    Private Sub GetItemPODetails()
        'retrieves purchase order details
        Dim rsPOItemDets As New ADODB.Recordset
        Try

            Dim i As Integer
            Dim strItemCheck As String
            Dim myBackColor As System.Drawing.Color = White
            Dim bAut As Boolean
            Dim bReq As Boolean
            Dim bOrd As Boolean
            Dim bRec As Boolean
            Dim bNotRec As Boolean
            Dim bPGR As Boolean

            ' The PO number passes through CLng and back to text, so "00123" becomes 123 and
            ' non-numeric text throws before any query runs. The left outer join keeps lines whose
            ' employee has no s3STAFF row; for those lines FORENAME and SURNAME come back null.
            Dim strPOItems As String = "SELECT POL.SYSID, POL.pCODE, POL.pQTY, POL.pDESC, POL.pOURCODE, POL.pNEWORREP, POL.pINTOREXT, " + _
            "POL.pVATABLE, POL.pECUSTNAME, POL.pECUSTREF,POL.pEJOBNO, POL.pIEMPNAME, " + _
            "SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POL.pIDEPT, POL.pIREF, " + _
            "POL.pVALUE, POL.pVAT, POL.pTOTAL, POL.pAUTH, POL.pADDEDBY, POL.pADDEDTIME, " + _
            "POL.pADDEDDATE, POL.pLASTUPDBY, POL.pLASTUPDTIME, POL.pLASTUPDDATE, " + _
            "POL.pAUTHBY, POL.pAUTHTIME, POL.pAUTHDATE, POL.pSTATUS, POL.pQTYREC " + _
            "FROM s3POLINE POL LEFT OUTER JOIN " + _
            "s3STAFF SF ON POL.pIEMPNAME = SF.SYSID WHERE POL.pPONO=" + CStr(CLng(lviewPOList.SelectedItems(0).SubItems(0).Text))

            ' A keyset cursor is used so that RecordCount gives the real row count, which bounds
            ' the For loop below.
            rsPOItemDets.Open(strPOItems, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            ' ListView.Clear removes columns as well as items, so the headings have to be set up
            ' again by POItemHeadings before any rows are added.
            lviewItems.Clear()
            POItemHeadings()
            ' With zero records the loop does not run, so lviewItems stays empty and every status
            ' flag stays False.
            For i = 0 To rsPOItemDets.RecordCount - 1
                strItemCheck = rsPOItemDets.Fields("pAUTH").Value
                ' Subitems are added in a fixed order that has to match the column order. The
                ' pAUTH value is the row text and also decides the checkbox further down.
                Dim objListItem As New System.Windows.Forms.ListViewItem(strItemCheck)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pCODE").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pQTY").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pDESC").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pNEWORREP").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pINTOREXT").Value)
                ' Money values use this pattern, so 1234.5 shows as "1,234.50".
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pVALUE").Value, "######,##0.00"))
                objListItem.SubItems.Add(rsPOItemDets.Fields("pVATABLE").Value)
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pVAT").Value, "######,##0.00"))
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pTOTAL").Value, "######,##0.00"))
                objListItem.SubItems.Add(rsPOItemDets.Fields("pOURCODE").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("FORENAME").Value + " " + rsPOItemDets.Fields("SURNAME").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pIDEPT").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pIREF").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pECUSTNAME").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pECUSTREF").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pEJOBNO").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pIEMPNAME").Value)
                objListItem.SubItems.Add(rsPOItemDets.Fields("pADDEDBY").Value)
                ' Times show as 24-hour HH:mm and dates as day/month/year.
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pADDEDTIME").Value, "HH:mm"))
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pADDEDDATE").Value, "dd/MM/yyyy"))
                objListItem.SubItems.Add(rsPOItemDets.Fields("pLASTUPDBY").Value)
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pLASTUPDTIME").Value, "HH:mm"))
                objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pLASTUPDDATE").Value, "dd/MM/yyyy"))
                ' The authorisation fields are null on lines not yet authorised. An empty string
                ' is added instead so every row keeps the same number of columns.
                If rsPOItemDets.Fields("pAUTHBY").Value Is DBNull.Value Then
                    objListItem.SubItems.Add("")
                Else : objListItem.SubItems.Add(rsPOItemDets.Fields("pAUTHBY").Value)
                End If
                If rsPOItemDets.Fields("pAUTHTIME").Value Is DBNull.Value Then
                    objListItem.SubItems.Add("")
                Else : objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pAUTHTIME").Value, "HH:mm"))
                End If
                If rsPOItemDets.Fields("pAUTHDATE").Value Is DBNull.Value Then
                    objListItem.SubItems.Add("")
                Else : objListItem.SubItems.Add(Format(rsPOItemDets.Fields("pAUTHDATE").Value, "dd/MM/yyyy"))
                End If
                objListItem.SubItems.Add(rsPOItemDets.Fields("pSTATUS").Value)

                ' The flags build up across all lines and are never reset inside the loop, so an
                ' order with lines in different states sets several flags.
                If rsPOItemDets.Fields("pSTATUS").Value = "REQ" Then
                    bReq = True
                End If
                If rsPOItemDets.Fields("pSTATUS").Value = "AUT" Then
                    bAut = True
                End If
                If rsPOItemDets.Fields("pSTATUS").Value = "ORD" Then
                    bOrd = True
                End If
                ' Any status other than REC, including REQ, AUT, ORD and PGR, sets bNotRec;
                ' together with bRec it marks a mix of received and unreceived lines.
                If rsPOItemDets.Fields("pSTATUS").Value = "REC" Then
                    bRec = True
                Else
                    bNotRec = True
                End If
                If rsPOItemDets.Fields("pSTATUS").Value = "PGR" Then
                    bPGR = True
                End If

                objListItem.SubItems.Add(CStr(s3GBCode.FixNullInt(rsPOItemDets.Fields("pQTYREC").Value)))
                lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {objListItem})
                ' Index i points at the row just added, because the list was cleared before the
                ' loop and each record adds exactly one row.
                If strItemCheck = "Y" Then
                    lviewItems.Items(i).Checked = True
                Else : lviewItems.Items(i).Checked = False
                End If

                ' The loop is bounded by the count taken before it started, not by EOF, so every
                ' iteration must advance exactly one record.
                rsPOItemDets.MoveNext()
            Next

            ' These checks run in rising order of progress and each one overwrites the last, so
            ' the furthest status found on any line wins. For example, one REQ line and one PGR
            ' line give GreenYellow and "Part Goods Received". Goods Received needs every line
            ' received; some lines received give Part Goods Received. If no line has a known
            ' status, the colour stays White and the heading keeps its previous text.
            If bRec = True And bNotRec = True Then
                bPGR = True
            End If
            If bReq = True Then
                myBackColor = System.Drawing.Color.Red
                lblPOMainHeading.Text = "P.O. Main Details (Required)"
            End If

            If bAut = True Then
                myBackColor = System.Drawing.Color.Orange
                lblPOMainHeading.Text = "P.O. Main Details (Authorised/Part Authorised)"
            End If

            If bOrd = True Then
                myBackColor = System.Drawing.Color.Yellow
                lblPOMainHeading.Text = "P.O. Main Details (On Order)"
            End If

            If bRec = True Then
                myBackColor = System.Drawing.Color.Green
                lblPOMainHeading.Text = "P.O. Main Details (Goods Received)"
            End If

            If bPGR = True Then
                myBackColor = System.Drawing.Color.GreenYellow
                lblPOMainHeading.Text = "P.O. Main Details (Part Goods Received)"
            End If

            ' The colour is applied once, after all the status checks have run, so only the last
            ' winning colour is shown.
            lblPOMainHeading.BackColor = myBackColor

            rsPOItemDets.Close()

        Catch ex As Exception
            If rsPOItemDets.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPOItemDets.Close()
            ' Any failure ends here with a generic message, including no row selected in
            ' lviewPOList or a non-numeric PO number. lviewItems may then be left partly filled.
            s3GBCode.cMsgBoxOK("Ok", "Error Getting P.O. Item info.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the pCONTINUOUS flag of this PO from s3POMAIN; the PO number goes straight into the
    ''' condition, so it must be numeric text.
    ''' </summary>
    Private Function IsContinuous(ByVal myPONo As String) As Boolean
        Dim bCont As Boolean = False
        bCont = s3GBCode.GetBool("pCONTINUOUS", "s3POMAIN", "pPONO=" & myPONo, myDad)
        Return bCont
    End Function

    ''' <summary>
    ''' Two lookups: the supplier ID is taken from the PO's pSUPPNAME, then that supplier's
    ''' sPOCOVERNOTE flag is read from s3SUPPLIERS.
    ''' </summary>
    Private Function ReqCoverNote(ByVal myPONo As String) As Boolean
        Dim bReq As Boolean = False
        Dim strSuppID As String
        strSuppID = (s3GBCode.GetID("pSUPPNAME", "s3POMAIN", "pPONO=" & myPONo, Me.myDad)).ToString
        bReq = s3GBCode.GetBool("sPOCOVERNOTE", "s3SUPPLIERS", "SYSID=" & strSuppID, myDad)
        Return bReq
    End Function

    ''' <summary>
    ''' myOption is "PRINT", "EMAIL" or "FAX"; any other value builds the report and disposes of it
    ''' with no output. bCover picks the cover-note layout. bCreateErr is cleared at the start and
    ''' set on any failure.
    ''' </summary>
    Private Sub CreateCrystalPO(ByVal myOption As String, Optional ByVal bCover As Boolean = False)
        Dim myReport As ReportDocument = Nothing
        Dim myViewer As CrystalReportViewer = Nothing
        Try

            bCreateErr = False
            myReport = Nothing

            ' The cover-note call runs this whole method with bCover True and the same myOption,
            ' so it is sent or printed before the main order. With EMAIL it goes as its own
            ' message with its own success box. Since bCover True skips this branch, the recursion
            ' is only one level deep. A failure in that inner call leaves bCreateErr True even if
            ' the main report then succeeds.
            If bCover = False Then
                'continuous or normal?
                If Me.IsContinuous(lviewPOList.SelectedItems(0).SubItems(0).Text) = True Then
                    If ReqCoverNote(lviewPOList.SelectedItems(0).SubItems(0).Text) = True Then
                        'call this function again to create the cover note
                        'first
                        CreateCrystalPO(myOption, True)
                    End If
                    myReport = s3GBCode.GetReport("PO CONTINUOUS", Me.myDad)
                Else
                    myReport = s3GBCode.GetReport("PO", Me.myDad)
                End If
            Else : myReport = s3GBCode.GetReport("PO CONTINUOUS COVER", Me.myDad)
            End If

            myViewer = New CrystalReportViewer
            myViewer.ReportSource = myReport
            myViewer.Zoom(1)

            ' Limits the report to the selected PO; the number is placed into the formula as it
            ' appears in the list.
            Dim myStrPOSelectionFormula As String = "{s3POMAIN.pPONO} = " & lviewPOList.SelectedItems(0).SubItems(0).Text
            myViewer.SelectionFormula = myStrPOSelectionFormula

            Dim myTextBox As TextObject
            ' The chosen report must contain a TextHeading text object and the ProperBarCode and
            ' EmailBarCode formulas; if any is missing, Item throws and the Catch reports the
            ' error.
            myTextBox = CType(myReport.ReportDefinition.ReportObjects.Item("TextHeading"), TextObject)
            Dim TextConGroupFormula As FormulaFieldDefinition
            TextConGroupFormula = myReport.DataDefinition.FormulaFields.Item("ProperBarCode")
            Dim EmailConGroupFormula As FormulaFieldDefinition
            EmailConGroupFormula = myReport.DataDefinition.FormulaFields.Item("EmailBarCode")

            ' Options 0, 1 and 2 in lboxPrintOpts give Customer, Supplier and File copies. The
            ' heading is changed and the report refreshed before each print, so each copy carries
            ' its own label. If none is checked, nothing prints.
            If myOption = "PRINT" Then

                EmailConGroupFormula.Text = ""

                If lboxPrintOpts.GetItemChecked(0) = True Then
                    myTextBox.Text = "Customer Copy"
                    myViewer.RefreshReport()
                    ' Prints one copy, uncollated; start and end pages of 0 print every page.
                    myReport.PrintToPrinter(1, False, 0, 0)
                End If

                If lboxPrintOpts.GetItemChecked(1) = True Then
                    myTextBox.Text = "Supplier Copy"
                    myViewer.RefreshReport()
                    myReport.PrintToPrinter(1, False, 0, 0)
                End If

                If lboxPrintOpts.GetItemChecked(2) = True Then
                    myTextBox.Text = "File Copy"
                    myViewer.RefreshReport()
                    myReport.PrintToPrinter(1, False, 0, 0)
                End If
            End If

            ' Email blanks ProperBarCode rather than EmailBarCode, the reverse of print, so the
            ' PDF carries the other barcode formula.
            If myOption = "EMAIL" Then

                TextConGroupFormula.Text = ""

                myTextBox.Text = "Supplier Copy"
                myViewer.RefreshReport()

                Dim myFormatOptions As PdfRtfWordFormatOptions
                myFormatOptions = New PdfRtfWordFormatOptions

                Dim myDestOptions As DiskFileDestinationOptions
                myDestOptions = New DiskFileDestinationOptions

                Dim myMessage As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
                Dim myFromAddresses As System.Net.Mail.MailAddressCollection = New System.Net.Mail.MailAddressCollection
                Dim mySMTPClient As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient

                myReport.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                myReport.ExportOptions.FormatOptions = myFormatOptions
                ' The PDF always goes to the same agPO.pdf path under cnstFILEPATH, and each
                ' export replaces the last one. fname is a class field.
                Dim F_strfilepath As String = s3GBCode.cnstFILEPATH
                fname = F_strfilepath & "agPO.pdf"
                myDestOptions.DiskFileName = fname
                myReport.ExportOptions.DestinationOptions = myDestOptions
                myReport.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                myReport.Export()

                ' The sender is taken from lblUSEREMAIL and the recipient from txtEmail; text that
                ' is not a valid address throws and falls to the Catch.
                myFromAddresses.Add(lblUSEREMAIL.Text)
                myMessage.To.Add(txtEmail.Text)
                myMessage.From = myFromAddresses.Item(0)
                myMessage.Subject = "P.O. No." & lviewPOList.SelectedItems(0).SubItems(0).Text

                Dim mybody As String = "Please find attached Purchase Order No." & lviewPOList.SelectedItems(0).SubItems(0).Text
                mybody = mybody & " in PDF format."

                myMessage.Body = mybody


                Dim myPOAttachment As New System.Net.Mail.Attachment(fname)
                myMessage.Attachments.Add(myPOAttachment)

                mySMTPClient.Host = s3GBCode.cnstMailServer

                mySMTPClient.Send(myMessage)

                ' The same attachment object is reused for the user's copy before myMessage is
                ' disposed. Disposing a MailMessage also disposes its attachments, so this order
                ' matters.
                s3GBCode.SendEmail(lblUSEREMAIL.Text, lblUSEREMAIL.Text, "Copy of P.O. No." & lviewPOList.SelectedItems(0).SubItems(0).Text _
               , "This Email contains a copy for your records.", False, myPOAttachment, "")
                myMessage.Dispose()


                s3GBCode.cMsgBoxOK("Ok", "P.O. No." & lviewPOList.SelectedItems(0).SubItems(0).Text & " has been Emailed to the Supplier and a Copy sent to your email address.", "Success", False, False)

                ' tDelete is enabled only after both emails have been sent without an exception.
                Me.tDelete.Enabled = True
            End If

            ' For fax, the heading is blanked and the fax number is put on the clipboard while the
            ' viewer's PrintReport runs.
            If myOption = "FAX" Then

                EmailConGroupFormula.Text = ""
                myTextBox.Text = ""
                myViewer.RefreshReport()

                Clipboard.SetText(txtFax.Text)

                myViewer.PrintReport()
            End If

            ' Errors while disposing are ignored so that a successful run does not show an error
            ' message.
            Try
                myViewer.Dispose()
            Catch ex As Exception
            End Try

            Try
                myReport.Dispose()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' The null checks matter because the failure may happen before the viewer or report
            ' has been assigned.
            bCreateErr = True
            Try
                If myViewer IsNot Nothing Then myViewer.Dispose()
            Catch
            End Try
            Try
                If myReport IsNot Nothing Then myReport.Dispose()
            Catch
            End Try
            s3GBCode.cMsgBoxOK("Ok", "Error Creating P.O.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sets myUserCreditLimit and lblcreditlimit from the CREDITLIMIT of the first
    ''' s3PURCHASINGPOWER row for the logged-in user. If no row matches, both become zero.
    ''' </summary>
    Private Sub UserCreditLimit()
        'get cash allowance
        Try

            Dim rsUsercredit As New ADODB.Recordset
            Dim numRecs As Long
            Dim strSQLUserCredit As String = "SELECT s3PURCHASINGPOWER.CREDITLIMIT FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
            strSQLUserCredit &= "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
            ' Str puts a leading space before non-negative numbers, so user ID 42 is compared as
            ' the text " 42".
            strSQLUserCredit &= "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
            rsUsercredit.Open(strSQLUserCredit, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            numRecs = rsUsercredit.RecordCount
            ' If several rows match, only the first is used; if none matches, the limit is 0.
            If numRecs > 0 Then
                rsUsercredit.MoveFirst()
                myUserCreditLimit = rsUsercredit.Fields("CREDITLIMIT").Value
                lblcreditlimit.Text = Format(myUserCreditLimit, "######,##0.00")
            Else
                myUserCreditLimit = 0
                lblcreditlimit.Text = "0.00"
            End If
            rsUsercredit.Close()

            ' The user name is taken from the parent form's label and shown in upper case.
            lblUserName.Text = UCase(myDad.lbluser.Text)

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving Credit Limit.", "Error", False, False)
        End Try
    End Sub

End Class
