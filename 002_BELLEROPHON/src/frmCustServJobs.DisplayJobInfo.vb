' Fills the job detail area of the help desk form from the row focused in the jobs grid. It embeds
' the document form in the documents tab, then clears and refills the dynamically built text
' boxes, combo boxes and list boxes. Each control is matched by comparing its name with a category
' description read from the job info tables, and the values found are collected in myJobArray and
' myTxtArray. For an existing job it then loads status, priority, dates, reminder, requester and
' notes and snapshots them into the myOld fields; for a new job it shows the current date, time
' and the logged-in user instead. blnNew and blnUpdate must be set before the call, because they
' decide what is cleared, overwritten and made editable.
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraEditors

Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Variable Declerations "
#End Region

#Region " Sub DisplayJobInfo "
    ' DISPLAY JOB INFO BASED ON USER SELECTION IN GRID
    Private Sub DisplayJobInfo()

        Dim drSelRow As DataRow

        ' GET CURRENT SELECTED ROW FROM GRID
        drSelRow = gridviewJobs.GetDataRow(gridviewJobs.FocusedRowHandle)
        ' Notes are cleared before the row check, so with no focused row only this box is emptied
        ' and every other field keeps the previous job's values.
        memoNotes.Text = ""
        ' POPULATE THE DOCUMENT FORM
        If drSelRow IsNot Nothing Then
            ' PASS FORM LEVEL VARIABLES TO DOCSTORE FORM
            frmDoc.myDad = myDad
            frmDoc.Visible = True
            ' TopLevel must be False before the form can be placed inside the tab page as a child
            ' control further down; docking then makes it fill the page.
            frmDoc.TopLevel = False
            frmDoc.Dock = DockStyle.Fill
            ' TURN OFF DISPLAY OF FULL HISTORY - WE DONT WANT IT
            frmDoc.linkID = drSelRow("Job No")
            frmDoc.txtRefNum.Text = drSelRow("Job No")
            frmDoc.grdDocHist.Visible = False
            frmDoc.docCategory = "Helpdesk"
            ' PASS FORM NAME TO DOC SHEET FOR SAVING
            frmDoc.myMumHelpDesk = Me

            ' ONLY OPEN DOCUMENT GRID IF ITS NOT A NEW JOB

            If blnNew = False Then
                ' The filter text starts with AND, so it is a condition added to the document
                ' query's own criteria; a new job has no number yet and passes an empty filter.
                frmDoc.popDocGrid(" AND LINKID = '" & drSelRow("Job No") & "'")
                txtJobDesc.Text = FixNull(drSelRow("Job Desc"))
            Else
                frmDoc.popDocGrid("")
            End If

            ' The count is read after popDocGrid has loaded the grid, so three documents for the
            ' job give the caption "Job Documents (3)".
            XtraTabPage2.Text = "Job Documents (" & frmDoc.grdDocsView.RowCount & ")"
            XtraTabPage2.Controls.Add(frmDoc)


            ' EMPTY BOTH ARRAYS HOLDING INFO
            myJobArray.Clear()
            ' Both arrays are emptied on every call, so after this method they hold only entries
            ' for the currently selected job.
            myTxtArray.Clear()

            ' LOOP THROUGH CONTROLS ON PANEL TO FIND TEXTBOXES
            If blnNew = False And blnUpdate = False Then
                ' CLEAR ALL THE DYNAMIC DATA
                ' EMPTY THE JOB ARRAY

                myJobArray.Clear()

                ' The dynamic controls are blanked only in plain view mode; in new or update mode
                ' whatever the user has entered stays in place.
                For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                    If TypeOf pnlTxtBox.Controls(iAloop) Is DevExpress.XtraEditors.TextEdit Then
                        With CType(pnlTxtBox.Controls(iAloop), DevExpress.XtraEditors.TextEdit)
                            .Text = ""
                        End With
                    End If
                Next
                For iAloop = 0 To pnlSingleType.Controls.Count - 1
                    If TypeOf pnlSingleType.Controls(iAloop) Is DevExpress.XtraEditors.ComboBoxEdit Then
                        With CType(pnlSingleType.Controls(iAloop), DevExpress.XtraEditors.ComboBoxEdit)
                            .Text = ""
                        End With
                    End If
                Next
                For iAloop = 0 To pnlMultiType.Controls.Count - 1
                    If TypeOf pnlMultiType.Controls(iAloop) Is DevExpress.XtraEditors.ListBoxControl Then
                        With CType(pnlMultiType.Controls(iAloop), DevExpress.XtraEditors.ListBoxControl)
                            .Items.Clear()
                        End With
                    End If
                Next
            End If

            ' The job info ID links the grid row to its category rows and is placed unquoted into
            ' both queries below, so it must be numeric.
            myJobInfoID = drSelRow("JobInfo ID")

            Dim rsJobInfo As New Recordset
            ' Only categories whose main type is 'Text' are returned here, one row per stored
            ' entry, with the free text from sTEXT as DESCSUB.
            mySQLString = "SELECT agHELPDESKMAIN.SYSHELPDESKMAIN AS MAINID, agHELPDESKMAIN.sDESC AS DESCMAIN, " & _
                "agHELPDESKJOBINFO.sTEXT AS DESCSUB FROM agHELPDESKJOBINFO LEFT OUTER JOIN agHELPDESKSUB " & _
                "ON agHELPDESKJOBINFO.iTYPEID = agHELPDESKSUB.SYSHELPDESKSUB LEFT OUTER JOIN agHELPDESKJOBS " & _
                "ON agHELPDESKJOBINFO.iJOBINFOID = agHELPDESKJOBS.iJOBINFOID LEFT OUTER JOIN agHELPDESKMAIN " & _
                "ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN " & _
                "WHERE agHELPDESKJOBS.iJOBINFOID=" & myJobInfoID & " AND agHELPDESKMAIN.sTYPE = 'Text' " & _
                "ORDER BY iMAINID"
            ' A keyset cursor gives a real RecordCount; with ADO's forward-only default the count
            ' is -1 and the check below would skip every row.
            rsJobInfo.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)


            If rsJobInfo.RecordCount > 0 Then
                rsJobInfo.MoveFirst()
                Do While Not rsJobInfo.EOF
                    ' LOOP THROUGH ALL TEXTBOXS ETC...
                    For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                        ' A text box belongs to a category when its name is "txt" plus the
                        ' category description, so a category "Location" fills the control named
                        ' txtLocation.
                        If TypeOf pnlTxtBox.Controls(iAloop) Is DevExpress.XtraEditors.TextEdit And _
                            pnlTxtBox.Controls(iAloop).Name = "txt" & rsJobInfo.Fields("DESCMAIN").Value.ToString Then
                            With CType(pnlTxtBox.Controls(iAloop), DevExpress.XtraEditors.TextEdit)
                                ' In new mode the stored text is not shown, but the value is still
                                ' added to myTxtArray, so the array follows the query order by
                                ' main ID either way.
                                If blnNew = False Then .Text = FixNull(rsJobInfo.Fields("DESCSUB").Value)
                                myTxtArray.Add(rsJobInfo.Fields("DESCSUB").Value)
                                ' ONLY MAKE EDITABLE ON UPDATE OR NEW
                                If blnUpdate = True Or blnNew = True Then
                                    .Properties.ReadOnly = False
                                End If

                            End With
                        End If
                    Next
                    rsJobInfo.MoveNext()
                Loop
            End If

            rsJobInfo.Close()

            ' The second query has no type filter and returns the chosen sub-type description as
            ' DESCSUB; text categories come back too but only match controls named "combobox" or
            ' "lstbox" plus the description.
            mySQLString = "SELECT agHELPDESKMAIN.SYSHELPDESKMAIN AS MAINID, agHELPDESKMAIN.sDESC AS DESCMAIN, " & _
                "agHELPDESKSUB.sDESC AS DESCSUB FROM agHELPDESKJOBINFO LEFT OUTER JOIN agHELPDESKSUB " & _
                "ON agHELPDESKJOBINFO.iTYPEID = agHELPDESKSUB.SYSHELPDESKSUB LEFT OUTER JOIN agHELPDESKJOBS " & _
                "ON agHELPDESKJOBINFO.iJOBINFOID = agHELPDESKJOBS.iJOBINFOID LEFT OUTER JOIN agHELPDESKMAIN " & _
                "ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN " & _
                "WHERE agHELPDESKJOBS.iJOBINFOID=" & myJobInfoID & " ORDER BY iMAINID"
            rsJobInfo.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            If rsJobInfo.RecordCount > 0 Then
                rsJobInfo.MoveFirst()
                Do While Not rsJobInfo.EOF
                    ' LOOP THROUGH COMBOBOXES
                    For iAloop = 0 To pnlSingleType.Controls.Count - 1
                        If TypeOf pnlSingleType.Controls(iAloop) Is DevExpress.XtraEditors.ComboBoxEdit And _
                            pnlSingleType.Controls(iAloop).Name = "combobox" & rsJobInfo.Fields("DESCMAIN").Value.ToString Then

                            With CType(pnlSingleType.Controls(iAloop), DevExpress.XtraEditors.ComboBoxEdit)
                                If blnNew = False Then .Text = FixNull(rsJobInfo.Fields("DESCSUB").Value)
                                ' Tab order follows the control's position in the panel, so the
                                ' first combo gets 6 and the third gets 8.
                                .TabIndex = 6 + iAloop
                                ' ADD EITEMS SELECTED TO LIST OBJECT
                                Dim rsSelected As New JobDetail
                                ' One JobDetail pair of category and chosen value is recorded for
                                ' every matched combo box.
                                rsSelected.sMain = rsJobInfo.Fields("DESCMAIN").Value
                                rsSelected.sSub = rsJobInfo.Fields("DESCSUB").Value
                                myJobArray.Add(rsSelected)
                                ' ONLY MAKE EDITABLE ON UPDATE OR NEW
                                If blnUpdate = True Or blnNew = True Then
                                    .Properties.ReadOnly = False
                                End If
                            End With
                        End If
                    Next


                    ' LOOP THROUGH LISTBOX CONTROL
                    For iAloop = 0 To pnlMultiType.Controls.Count - 1
                        If TypeOf pnlMultiType.Controls(iAloop) Is DevExpress.XtraEditors.ListBoxControl And _
                            pnlMultiType.Controls(iAloop).Name = "lstbox" & rsJobInfo.Fields("DESCMAIN").Value.ToString Then

                            With CType(pnlMultiType.Controls(iAloop), DevExpress.XtraEditors.ListBoxControl)
                                ' A multi-choice category returns one row per chosen value, and
                                ' each row adds another item to the matching list box.
                                .Items.Add(rsJobInfo.Fields("DESCSUB").Value)
                                ' The division by 2 is floating-point and the result is rounded on
                                ' assignment to TabIndex: with 5 single-type controls and iAloop
                                ' 2, 7 + 2.5 + 2 = 11.5 rounds to 12.
                                .TabIndex = 7 + pnlSingleType.Controls.Count / 2 + iAloop
                            End With
                        End If

                        ' Checked lists only tick items in update mode, by comparing each item's
                        ' value with DESCSUB; items that don't match are left as they were.
                        If TypeOf pnlMultiType.Controls(iAloop) Is DevExpress.XtraEditors.CheckedListBoxControl And _
                            pnlMultiType.Controls(iAloop).Name = "lstbox" & rsJobInfo.Fields("DESCMAIN").Value.ToString Then

                            With CType(pnlMultiType.Controls(iAloop), DevExpress.XtraEditors.CheckedListBoxControl)
                                If blnUpdate = True Then
                                    ' LOOP THROUGH ALL ITEMS FOR DISPLAY
                                    For iBloop = 0 To .ItemCount - 1
                                        ' SELECT ITEM FROM DB ON CHECKLIST
                                        If CType(.Items(iBloop), DevExpress.XtraEditors.Controls.ListBoxItem).Value = rsJobInfo.Fields("DESCSUB").Value Then
                                            .Items(iBloop).CheckState = CheckState.Checked
                                            .TabIndex = 7 + pnlSingleType.Controls.Count / 2 + iAloop
                                        End If
                                    Next
                                End If
                            End With
                        End If
                    Next
                    ' iAloop here is the value left after the loop has finished, which is the
                    ' panel's control count. With 4 single-type and 2 multi-type controls this
                    ' gives 8 + 2 + 1 + 2 = 13, so notes get 14 and the grid gets 15. It runs
                    ' again for each record with the same result, and not at all when there are no
                    ' rows.
                    memoexAdd.TabIndex = 8 + pnlSingleType.Controls.Count / 2 + pnlMultiType.Controls.Count / 2 + iAloop
                    memoNotes.TabIndex = memoexAdd.TabIndex + 1
                    ' CLEAR NEW NOTES BOX ON EACH REFRESH
                    memoexAdd.Text = Nothing
                    gridJobs.TabIndex = memoNotes.TabIndex + 1
                    rsJobInfo.MoveNext()
                Loop
            End If

            rsJobInfo.Close()
            ' DISPLAY MORE COMPLEX INFO
            If blnNew = False Then
                Dim rsMoreInfo As Recordset
                Dim sMoreInfoSQL As String
                Dim sReqType As String


                ' Job-level details are read by job number, with the status and priority IDs
                ' joined to their text descriptions.
                sMoreInfoSQL = "SELECT agHELPDESKJOBS.dESTCOMPDATE AS ESTDATE, agHELPDESKPRIORITY.sPRIORITY AS PRIORITY" & _
                    ", agHELPDESKSTATUS.sSTATUS AS STATUS, agHELPDESKJOBS.dLASTDATE AS DATE, agHELPDESKJOBS.dLASTTIME " & _
                    "AS TIME, agHELPDESKJOBS.sLOGGEDBY AS LOGGEDBY, agHELPDESKJOBS.sNOTES AS NOTES, agHELPDESKJOBS.sREQTYPE" & _
                    ", agHELPDESKJOBS.bREMIND, agHELPDESKJOBS.dREMINDDATE" & _
                    ", agHELPDESKJOBS.bREMINDERSENT, agHELPDESKJOBS.sDESC FROM " & _
                    "agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS = " & _
                    "agHELPDESKSTATUS.SYSHELPDESKSTATUS LEFT OUTER JOIN " & _
                    "agHELPDESKPRIORITY ON agHELPDESKJOBS.iPRIORITY = " & _
                    "agHELPDESKPRIORITY.SYSHELPDESKPRIORITY WHERE agHELPDESKJOBS.iJOBNO=" & drSelRow("Job No").ToString

                rsMoreInfo = New Recordset

                rsMoreInfo.Open(sMoreInfoSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                If rsMoreInfo.RecordCount > 0 Then
                    rsMoreInfo.MoveFirst()
                    ' PUT INFO INTO RELEVANT BOXES ON FORM
                    lblLogged.Text = FixNull(rsMoreInfo.Fields("LOGGEDBY").Value)
                    ' A job's date and time are kept in separate columns, each formatted for its
                    ' own label.
                    lblDate.Text = Format(rsMoreInfo.Fields("DATE").Value, cnstDTBOUTFORMAT)
                    lblTime.Text = Format(rsMoreInfo.Fields("TIME").Value, "HH:mm")
                    comboboxStatus.Text = FixNull(rsMoreInfo.Fields("STATUS").Value)
                    comboboxPriority.Text = FixNull(rsMoreInfo.Fields("PRIORITY").Value)
                    ' A null estimated date leaves the field blank rather than passing DBNull to
                    ' Format.
                    If rsMoreInfo.Fields("ESTDATE").Value Is DBNull.Value = False Then
                        comboboxEstDate.Text = Format(rsMoreInfo.Fields("ESTDATE").Value, cnstDTBOUTFORMAT)
                    Else
                        comboboxEstDate.Text = ""
                    End If
                    If rsMoreInfo.Fields("bREMIND").Value Is DBNull.Value = True Then
                        chkRemind.Checked = False
                    Else
                        ' The stored flag is converted implicitly to Boolean for the check box.
                        chkRemind.Checked = rsMoreInfo.Fields("bREMIND").Value
                    End If
                    ' The reminder date is shown only when the reminder is on and a date is
                    ' stored; myOldRemindDate is set only in this branch and otherwise keeps its
                    ' earlier value.
                    If chkRemind.Checked = True And rsMoreInfo.Fields("dREMINDDATE").Value Is DBNull.Value = False Then
                        dateeditReminder.DateTime = rsMoreInfo.Fields("dREMINDDATE").Value
                        myOldRemindDate = dateeditReminder.DateTime
                    Else
                        dateeditReminder.Text = ""
                    End If
                    ' The description from the job table replaces the one set earlier from the
                    ' grid row.
                    txtJobDesc.Text = FixNull(rsMoreInfo.Fields("sDESC").Value)

                    sReqType = FixNull(rsMoreInfo.Fields("sREQTYPE").Value)

                    ' A "Customer" request type shows the customer lookup panel and sets the radio
                    ' group to its second option; any other type uses the staff combo and the
                    ' first option.
                    If sReqType = "Customer" Then
                        ' The customer list is loaded from s3CUSTOMER only on the first customer
                        ' job, and myCustTable then serves every later call.
                        If myCustTable.Rows.Count = 0 Then
                            mySQLString = "SELECT CUSTOMERNO AS [Customer No], NAME AS [Customer Name] FROM s3CUSTOMER"
                            Dim da As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
                            da.Fill(myCustTable)

                            lookupNo.Properties.DataSource = myCustTable
                            lookupName.Properties.DataSource = myCustTable
                            lookupNo.Properties.ValueMember = "Customer No"
                            lookupNo.Properties.DisplayMember = "Customer No"
                            lookupName.Properties.ValueMember = "Customer Name"
                            lookupName.Properties.DisplayMember = "Customer Name"
                        End If
                        ' The name lookup uses the customer name as its value member, so the
                        ' requester text from the grid selects the matching customer directly.
                        lookupName.EditValue = drSelRow("Request From")
                        pnlStaff.Visible = False
                        pnlCustomer.Visible = True
                        radiogroupRequest.SelectedIndex = 1
                    Else
                        ' Any error while setting the staff requester is swallowed, and the panels
                        ' are switched regardless.
                        Try
                            ' A null Request From is shown as empty text, so the previous job's
                            ' requester does not stay showing.
                            comboboxRequest.Text = FixNull(drSelRow("Request From"))
                        Catch ex As Exception

                        End Try

                        pnlCustomer.Visible = False
                        pnlStaff.Visible = True
                        radiogroupRequest.SelectedIndex = 0
                    End If
                End If

                rsMoreInfo.Close()
                ' ToString turns a null Assigned To into empty text.
                comboboxAssigned.Text = drSelRow("Assigned To").ToString
                ' Notes are fetched separately by job number through GetDataField rather than
                ' taken from the NOTES column of the query above.
                memoNotes.Text = GetDataField("agHELPDESKJOBS", "sNOTES", "iJOBNO=" & drSelRow("Job No").ToString)
                lblDaysLeft.Text = drSelRow("Days Left").ToString
                ' The snapshot is taken after all fields are filled, so it holds the values
                ' exactly as displayed; for customer jobs it takes the staff combo's text, not the
                ' lookup.
                myOldRequest = comboboxRequest.Text
                myOldEstDate = comboboxEstDate.Text
                myOldStatus = comboboxStatus.Text
                myOldAssigned = comboboxAssigned.Text
                myOldPriority = comboboxPriority.Text
                Try
                    ' Setting the job number is wrapped in a Try whose errors are ignored.
                    TxtJobNumber.Text = drSelRow("Job No").ToString
                Catch ex As Exception

                End Try
            Else
                ' MAKE SURE NO RECORD IS SELECTED , NEW JOB SHOULD BE UNSAVED AND WITH 
                ' NO JOB NUMBER
                lblDate.Text = Format(Now, cnstDTBOUTFORMAT)
                ' A new job shows the current moment as its logged date and time.
                lblTime.Text = Format(Now, "HH:mm")
                ' The logged-by label joins the current user's forename and surname with a space,
                ' each read separately by user ID.
                lblLogged.Text = GetDataField("agHELPDESKUSERS", "sFORENAME", "iUSERID=" & myDad.UserId.ToString) & _
                    " " & GetDataField("agHELPDESKUSERS", "sSURNAME", "iUSERID=" & myDad.UserId.ToString)

                Try
                    ' A new job has no number until it is saved, so the field is blanked, with any
                    ' error ignored.
                    TxtJobNumber.Text = ""
                Catch ex As Exception

                End Try

            End If

        End If
    End Sub
#End Region
End Class
