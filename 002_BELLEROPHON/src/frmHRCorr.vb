''' <summary>
''' Lets the user pick a stored correspondence document from a grouped list, preview it, and print
''' or email it to selected staff or customers. LoadCorr fills the document grid and the two
''' recipient grids through the OLE DB connection on myDad. Focusing a document row writes its
''' stored file into richBox and rebuilds the print preview. Printing looks up one address per
''' selected recipient and hands it to the header-area handler through the myAddress and blnPrint
''' fields. Emailing sends the focused document's plain text to each selected recipient, and the
''' enabled recipient grid decides which table both paths read.
''' </summary>
Public Class frmHRCorr

    ''' <summary>
    ''' Must be assigned before LoadCorr or any button is used, because every query takes its OLE DB
    ''' or ADODB connection from it.
    ''' </summary>
    Public myDad As frmBellerophon
    Dim mySQLString As String
    ''' <summary>
    ''' Reused by GetDataField, which resets its text and connection on every call.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
    ''' <summary>
    ''' Loop counter shared by several methods; each resets it before its own loop, so a loop must
    ''' not call another method that also drives it.
    ''' </summary>
    Dim iAloop As Integer
    Dim myDocTable As New DataTable("Documents")
    Dim myStaffTable As New DataTable("Staff")
    Dim myCustTable As New DataTable("Customers")

    ''' <summary>
    ''' True only while bttnPrint_Click runs, so the header handler adds an address to printed
    ''' copies but not to the on-screen preview.
    ''' </summary>
    Dim blnPrint As Boolean = False
    ''' <summary>
    ''' Address text for the recipient being printed, built in bttnPrint_Click and read by
    ''' RichTextBoxLink1_CreateDetailHeaderArea; cleared once the print run ends.
    ''' </summary>
    Dim myAddress As String = ""

    ''' <summary>
    ''' One entry per selected recipient in selection order, including empty addresses.
    ''' </summary>
    Dim arrEmail As New ArrayList

    Private Sub checkStaff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkStaff.CheckedChanged
        ' TO HANDLE CHECK CHANGEDS ON THE CHECKEDITS (VERY SAD)
        checkCust.Checked = Not checkStaff.Checked
        ' Setting checkCust raises its handler, which sets checkStaff to the value it already has,
        ' so the pair settles after one round instead of recursing.
        gridStaffCorr.Enabled = checkStaff.Checked
    End Sub

    Private Sub checkCust_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkCust.CheckedChanged
        ' TO HANDLE CHECK CHANGEDS ON THE CHECKEDITS (VERY SAD)
        checkStaff.Checked = Not checkCust.Checked
        gridCustCorr.Enabled = checkCust.Checked
    End Sub

    ''' <summary>
    ''' Each populator catches its own errors, so a failure loading documents still lets the
    ''' recipient grids load.
    ''' </summary>
    Public Sub LoadCorr()
        PopDocs()
        PopGrids()
    End Sub

    Private Sub PopDocs()
        ' POPS THE LIST OF AVAILABLE DOCUMENTS AND THEIR GROUPS
        myDocTable.Clear()
        Try
            mySQLString = _
                "SELECT agHRCORRGROUPS.sGROUP AS [Group], " & _
                " agHRCORREVENTS.sDESC, agHRCORREVENTS.SYSHRCORREVENTS" & _
                " FROM agHRCORREVENTS LEFT OUTER JOIN" & _
                " agHRCORRGROUPS ON agHRCORREVENTS.iGROUP = agHRCORRGROUPS.SYSHRCORRGROUPS"
            ' The left join keeps events that have no group; their Group column comes back null.
            Dim myDocAdapt As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myDocAdapt.Fill(myDocTable)
            gridLetters.DataSource = myDocTable
            ' HIDE UNWANTED COLUMNS
            If gridviewLetters.Columns.Count > 0 Then
                gridviewLetters.Columns("SYSHRCORREVENTS").Visible = False
            End If
            ' ENSURE THAT THE GRID IS SORTED ON GROUP THEN ON DESCRIPTION
            gridviewLetters.SortInfo.ClearAndAddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() _
             {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewLetters.Columns("Group"), DevExpress.Data.ColumnSortOrder.Descending), _
             New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewLetters.Columns("sDESC"), DevExpress.Data.ColumnSortOrder.Descending)}, 1)

            ' DO EXPAND
            iAloop = -1
            Do While gridviewLetters.IsValidRowHandle(iAloop)
                ' The first data row of a group carries the Group value shared by the whole group.
                Dim myRow As System.Data.DataRow = gridviewLetters.GetDataRow(gridviewLetters.GetDataRowHandleByGroupRowHandle(iAloop))

                If myRow IsNot Nothing Then
                    ' Only the group whose value reads as empty is expanded; named groups stay
                    ' collapsed.
                    If FixNull(myRow("Group")) = "" Then
                        gridviewLetters.SetRowExpanded(iAloop, True)
                    End If
                End If

                iAloop -= 1
            Loop
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Populating Documents", "Error", False, False)
        End Try

    End Sub

    Private Sub PopGrids()

        Try
            ' Only enabled staff are listed, with forename and surname joined by a space.
            mySQLString = "SELECT SYSID, FORENAME + ' ' + SURNAME AS Name FROM s3STAFF WHERE ENABLED = 'True'"
            Dim myStaffAdapt As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' Fill adds to any rows already in the table, since it is not cleared first.
            myStaffAdapt.Fill(myStaffTable)
            gridStaffCorr.DataSource = myStaffTable
            ' HIDE UNWANTED COLUMNS
            If gridviewStaffCorr.Columns.Count > 0 Then
                gridviewStaffCorr.Columns("SYSID").Visible = False
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "Error Populating Staff", "Error", False, False)
        End Try


        Try
            ' Customers flagged to be excluded from mail are left out.
            mySQLString = "SELECT SYSID, Name FROM s3CUSTOMER WHERE EXCLUDEMAIL = 'False'"
            Dim myCustAdapt As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myCustAdapt.Fill(myCustTable)
            gridCustCorr.DataSource = myCustTable
            ' HIDE UNWANTED COLUMNS
            If gridviewCustCorr.Columns.Count > 0 Then
                gridviewCustCorr.Columns("SYSID").Visible = False
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Populating Customers", "Error", False, False)
        End Try


    End Sub
    Private Sub gridviewLetters_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewLetters.FocusedRowChanged
        ' A group row has no data row, so focusing one returns Nothing and nothing is loaded.
        Dim myRow As DataRow = gridviewLetters.GetDataRow(e.FocusedRowHandle)

        If myRow IsNot Nothing Then

            Try
                ' The stored sLETTER field is written to a temporary file, loaded into richBox as
                ' rich text, then deleted; the first print link is rebuilt so the preview shows
                ' the new document.
                GetFileFromDB("sLETTER", "agHRCORREVENTS", "SYSHRCORREVENTS=" & myRow("SYSHRCORREVENTS").ToString, cnstFILEPATH & "\" & "agLetterTemp1234", myDad)
                richBox.LoadFile(cnstFILEPATH & "\" & "agLetterTemp1234")
                IO.File.Delete((cnstFILEPATH & "\" & "agLetterTemp1234"))
                PrintingSystem1.Links(0).CreateDocument()
                PrintControl1.UpdatePageView()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error Displaying Document", "Error", False, False)
            End Try

        End If
    End Sub

    Private Sub bttnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnPrint.Click

        ' Set before any document is created so the header handler draws the recipient address on
        ' each printed copy.
        blnPrint = True
        Dim AddrTable As ADODB.Recordset = Nothing
        Try
            Dim myNoAddress As String = ""
            If gridStaffCorr.Enabled Then
                Dim rows() As Integer = gridviewStaffCorr.GetSelectedRows()
                ' One print job per selected row, each rebuilt after myAddress has been filled for
                ' that recipient.
                For iAloop = 0 To rows.Length - 1
                    myAddress = ""
                    ' GET STAFF ADDRESS
                    mySQLString = "SELECT s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Name], agHRSTAFFDETAIL.sADDRESS1, agHRSTAFFDETAIL.sADDRESS2," & _
                            " agHRSTAFFDETAIL.sADDRESS3, agHRSTAFFDETAIL.sADDRESS4, agHRSTAFFDETAIL.sPOSTCODE" & _
                            " FROM  s3STAFF RIGHT OUTER JOIN" & _
                            " agHRSTAFFDETAIL ON s3STAFF.STAFFID = agHRSTAFFDETAIL.sSTAFFID" & _
                            " WHERE s3STAFF.SYSID=" & gridviewStaffCorr.GetDataRow(rows(iAloop))("SYSID").ToString
                    ' The right join keeps the detail row, but the WHERE on s3STAFF.SYSID needs a
                    ' matching staff row; a staff member with no detail row gives no record and is
                    ' neither printed nor listed as missing.
                    AddrTable = New ADODB.Recordset
                    ' A keyset cursor makes RecordCount report the real count instead of -1.
                    AddrTable.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                    If AddrTable.RecordCount > 0 Then
                        AddrTable.MoveFirst()
                        ' Each non-empty part adds a line ending in a newline and the postcode
                        ' goes last without one; for example, ADDRESS1 "1 High St", empty ADDRESS2
                        ' to 4 and postcode "AB1" give "1 High St", newline, "AB1".
                        If FixNull(AddrTable.Fields("sADDRESS1").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("sADDRESS1").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("sADDRESS2").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("sADDRESS2").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("sADDRESS3").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("sADDRESS3").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("sADDRESS4").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("sADDRESS4").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("sPOSTCODE").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("sPOSTCODE").Value)
                        End If
                        ' With no address parts at all, nothing is printed and the recipient's
                        ' name joins the missing-address list.
                        If myAddress <> "" Then
                            PrintingSystem1.Links(0).CreateDocument()
                            PrintControl1.UpdatePageView()
                            PrintingSystem1.Print()
                        Else
                            myNoAddress = myNoAddress + AddrTable.Fields("Name").Value + vbNewLine
                        End If


                    End If
                    ' Closed on every pass because a new recordset replaces it next time; the
                    ' Finally block only sees the last one.
                    AddrTable.Close()
                Next
            Else
                Dim rows() As Integer = gridviewCustCorr.GetSelectedRows()
                For iAloop = 0 To rows.Length - 1
                    myAddress = ""
                    ' GET CUSTOMER ADDRESS
                    mySQLString = "SELECT TOP 1 s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2," & _
                            " s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5," & _
                            " s3CUSTOMERADDRESSES.POSTCODE FROM s3CUSTOMER RIGHT OUTER JOIN s3CUSTOMERADDRESSES ON" & _
                            " s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID WHERE s3CUSTOMER.SYSID=" & gridviewCustCorr.GetDataRow(rows(iAloop))("SYSID").ToString
                    AddrTable = New ADODB.Recordset
                    AddrTable.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                    If AddrTable.RecordCount > 0 Then
                        AddrTable.MoveFirst()
                        If FixNull(AddrTable.Fields("ADDRESS1").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("ADDRESS1").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("ADDRESS2").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("ADDRESS2").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("ADDRESS3").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("ADDRESS3").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("ADDRESS4").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("ADDRESS4").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("ADDRESS5").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("ADDRESS5").Value) & vbNewLine
                        End If
                        If FixNull(AddrTable.Fields("POSTCODE").Value) <> "" Then
                            myAddress = myAddress & FixNull(AddrTable.Fields("POSTCODE").Value)
                        End If
                        If myAddress <> "" Then
                            PrintingSystem1.Links(0).CreateDocument()
                            PrintControl1.UpdatePageView()
                            PrintingSystem1.Print()
                        Else
                            myNoAddress = myNoAddress + AddrTable.Fields("NAME").Value + vbNewLine
                        End If
                    End If
                    AddrTable.Close()
                Next

            End If
            ' One warning after all copies, listing every recipient that had no address.
            If myNoAddress <> "" Then
                cMsgBoxOK("OK", "No Address Found For:" & vbNewLine & myNoAddress, "Warning", False, False)
            End If
            myAddress = ""
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Printing The Documents", "Error", False, False)
        Finally
            If AddrTable IsNot Nothing AndAlso AddrTable.State = ADODB.ObjectStateEnum.adStateOpen Then
                AddrTable.Close()
            End If
        End Try
        ' Reset after the try so later previews carry no address; PopDocs then reloads the
        ' document list.
        blnPrint = False
        myAddress = ""
        PopDocs()
    End Sub

    Private Sub RichTextBoxLink1_CreateDetailHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs) Handles RichTextBoxLink1.CreateDetailHeaderArea
        ' Runs whenever the link builds its header, but draws only during a print run.
        If blnPrint Then
            ' Eight newlines are prepended to myAddress itself, so the drawn text starts eight
            ' lines below the top of the header area.
            myAddress = vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & myAddress

            e.Graph.BorderColor = Drawing.Color.Transparent
            ' The rectangle is sized by MeasureString so the whole address fits, drawn from the
            ' top-left corner.
            e.Graph.DrawString(myAddress, New RectangleF(New Point(0, 0), e.Graph.MeasureString(myAddress)))

        End If
    End Sub

    Private Sub bttnEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnEmail.Click
        ' This local hides the field, so emailing leaves the print address untouched.
        Dim myAddress As String = ""
        arrEmail.Clear()

        Try

            If gridStaffCorr.Enabled Then
                Dim rows() As Integer = gridviewStaffCorr.GetSelectedRows()
                For iAloop = 0 To rows.Length - 1
                    ' A null EMAIL gives an empty address, which fails only for that recipient
                    ' when sending.
                    myAddress = FixNull(GetDataField("s3STAFF", "EMAIL", "SYSID=" & gridviewStaffCorr.GetDataRow(rows(iAloop))("SYSID")).ToString)
                    arrEmail.Add(myAddress)
                Next

            Else
                Dim rows() As Integer = gridviewCustCorr.GetSelectedRows()
                For iAloop = 0 To rows.Length - 1
                    ' Takes the email from the first address row for the customer, since
                    ' GetDataField uses TOP 1.
                    myAddress = FixNull(GetDataField("s3CUSTOMERADDRESSES", "EMAIL", "CUSTOMERID=" & gridviewCustCorr.GetDataRow(rows(iAloop))("SYSID")).ToString)
                    arrEmail.Add(myAddress)
                Next

            End If

            ' Each recipient gets its own message and client, disposed in Finally; a failure for
            ' one recipient shows a message and the loop moves on to the next.
            For iAloop = 0 To arrEmail.Count - 1
                ' If no document row is focused, GetDataRow returns Nothing and the outer handler
                ' ends the whole run.
                Dim mySubject As String = gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle)("sDESC").ToString
                ' Only the plain text of the document is sent, without its rich-text formatting.
                Dim myBody As String = richBox.Text
                Dim myMessage As New System.Net.Mail.MailMessage
                Dim mySMTPClient As New System.Net.Mail.SmtpClient()
                Dim myMailAddColl As New System.Net.Mail.MailAddressCollection
                Try
                    With myMessage
                        .To.Add(arrEmail.Item(iAloop))
                        ' This collection holds one fixed sender, and its ToString becomes the
                        ' from argument of Send.
                        myMailAddColl.Add("helpdesk@company.example")

                        .Subject = mySubject
                        .Body = myBody
                        .BodyEncoding = System.Text.Encoding.ASCII

                    End With
                    mySMTPClient.Host = cnstMailServer
                    ' Only the string parts of myMessage are passed, so Send builds its own
                    ' message from them.
                    mySMTPClient.Send(myMailAddColl.ToString, myMessage.To.ToString, myMessage.Subject, myMessage.Body)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error Sending E-Mail To " & arrEmail.Item(iAloop).ToString, "Error", False, False)

                Finally
                    myMessage.Dispose()
                    mySMTPClient.Dispose()
                End Try

            Next
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Sending The E-Mails", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a one-row query for a single field and returns it as a string, or "" when no row
    ''' matches or the value is null; callers supply the whole WHERE text.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String

        GetDataField = ""

        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        Dim myResult As Object = myExec.ExecuteScalar
        If myResult IsNot Nothing AndAlso Not IsDBNull(myResult) Then
            GetDataField = CStr(myResult)
        End If

    End Function

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTag As String
        Try
            ' Late-bound read of the control's text, used as the help tag; any failure falls back
            ' to "Help".
            myTag = sender.text
        Catch ex As Exception
            myTag = "Help"
        End Try
        If myTag = "" Then
            myTag = "Help"
        End If
        ' The form name and the hovered control's name are passed along with the tag.
        ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses into child controls first, so every control at every depth gets the hover help
    ''' handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each myControl As Control In ParentCont.Controls
            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wires the help handler at load, once for every control on the form.
        ItterateControls(Me)
    End Sub

End Class
