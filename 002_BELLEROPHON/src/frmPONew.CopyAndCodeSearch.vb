' Works out the current accounting period and the buyer's remaining spending allowance, copies an
' open purchase order into a new unauthorised one, and looks up stock codes for the chosen
' supplier. CalcPeriodNo fills the shared period fields, and GetBuyersDetails reads
' myPeriodOneStartDate from them to total the buyer's spend since period one. GetBuyersDetails
' sets myOnStop and the form's on-stop state, and btnCopyPO_Click checks that flag just before
' saving. The tCheckUserStatus timer is switched on only while the buyer is on stop, so each tick
' recalculates until the buyer is back within the limit. The code search fills the item text boxes
' directly or through a picker, and the insert helpers build stock rows keyed by seeds from
' GetNewSeed.
Imports ADODB
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region " Begin Region [Windows Form Designer generated code] "

#End Region

    ''' <summary>
    ''' Reads every row of s3ACCOUNTPERIODS twice. The first pass finds the period whose
    ''' start-to-end range holds today and stores its number, dates and year. The second pass finds
    ''' period 1 of that year and keeps its start date. If no period holds today, the fields keep
    ''' whatever values they had before. If several periods do, the last one read wins.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim myCt As Integer
        Dim myRs As New ADODB.Recordset
        Dim myDate As Date
        ' Date drops the time of day, so a day equal to a period's start or end date still matches
        ' the inclusive range test.
        myDate = DateAndTime.Now.Date
        Dim myCommand As String = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor reports a real RecordCount, which both loops use as their bound. A
        ' forward-only cursor would report -1 and neither loop would run.
        myRs.Open(myCommand, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            For myCt = 1 To myRs.RecordCount
                ' The empty branch skips rows that have no start date.
                If myRs.Fields("pPERIODSTART").Value Is DBNull.Value Then 'THIS CATCHES NULL RETURNS
                ElseIf myDate >= myRs.Fields("pPERIODSTART").Value And myDate <= myRs.Fields("pPERIODEND").Value Then
                    ' For example, a period running from the 1st to the 31st of this month matches
                    ' every day of it, the 1st and the 31st included.
                    myCurrentPeriod = myRs.Fields("pPERIODNO").Value
                    myPeriodStartDate = myRs.Fields("pPERIODSTART").Value
                    myPeriodEndDate = myRs.Fields("pPERIODEND").Value
                    myPeriodYear = myRs.Fields("pYEAR").Value
                End If
                myRs.MoveNext()
            Next myCt

            ' The first loop leaves the cursor at end of file, so it is rewound before the second
            ' scan.
            myRs.MoveFirst()
            For myCt = 1 To myRs.RecordCount
                If myRs.Fields("pPERIODSTART").Value Is DBNull.Value Then 'THIS CATCHES NULL RETURNS
                ElseIf myRs.Fields("pYEAR").Value = myPeriodYear And myRs.Fields("pPERIODNO").Value = 1 Then
                    ' Only the row with pPERIODNO 1 in the year found above sets this date.
                    ' Without such a row, myPeriodOneStartDate keeps its earlier value.
                    myPeriodOneStartDate = myRs.Fields("pPERIODSTART").Value
                End If
                myRs.MoveNext()
            Next myCt
        End If
        myRs.Close()
    End Sub

    ''' <summary>
    ''' Subtracts the total of authorised orders since period one from the buyer's annual spend
    ''' figure and shows the remainder. It then switches the form between on stop and OK. It runs on
    ''' the timer tick and again just before a copy is saved. On any error it leaves myOnStop True.
    ''' </summary>
    Private Sub GetBuyersDetails()
        Dim myPWR As Decimal
        Dim mySpend As Decimal
        Dim myRs As ADODB.Recordset
        Dim myCt As Long
        Dim mySQL As String
        Dim ex As Exception
        Try
            myRs = New ADODB.Recordset

            ' The joins to s3POMAIN can repeat the staff row once per order, and TOP 1 keeps a
            ' single row.
            mySQL = "SELECT TOP 1 s3PURCHASINGPOWER.CREDITLIMIT AS CLIMIT, s3PURCHASINGPOWER.ANNUALSPEND AS ASPEND "
            mySQL &= "FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
            mySQL &= "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID LEFT OUTER JOIN "
            mySQL &= "s3POMAIN ON s3STAFF.USERid = s3POMAIN.pORDEREDBY "
            ' Str puts a leading space before a non-negative id, which the SQL comparison
            ' tolerates.
            mySQL &= "WHERE s3STAFF.USERID=" & Str(myDad.UserId)

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myCt = myRs.RecordCount

            If myCt > 0 Then
                myRs.MoveFirst()
                ' Format gives a string that is turned back into a Decimal on assignment, so
                ' 12345.6 becomes "12,345.60" and then 12345.60. With no row, myPWR stays 0.
                myPWR = Format(myRs.Fields.Item("ASPEND").Value, "######,##0.00")
            End If
            myRs.Close()

            ' The spend query below needs myPeriodOneStartDate, so the period must be worked out
            ' first.
            Call CalcPeriodNo()

            mySQL = "SELECT ISNULL(SUM(pTOTAL), 0) AS myTotal "
            mySQL &= "FROM s3POMAIN "
            ' AND binds tighter than OR, so this sums authorised orders dated on or after the
            ' start of period one that the user either placed or authorised. An order the user
            ' both placed and authorised is counted once.
            mySQL &= "WHERE (pAUTH = 'Y') AND " _
                     & "(pORDEREDBY = " & Str(myDad.UserId) & ") AND " _
                     & "(pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "') OR " _
                     & "(pAUTH = 'Y') AND " _
                     & "(pAUTHBY = " & Str(myDad.UserId) & ") AND " _
                     & "(pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "')"

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myCt = myRs.RecordCount

            mySpend = 0

            ' ISNULL already turns an empty sum into 0, and this test also maps a null to zero.
            If myRs.Fields.Item("myTotal").Value Is DBNull.Value Then
                mySpend = 0
            Else
                mySpend = myRs.Fields.Item("myTotal").Value
            End If
            myRs.Close()

            ' With an allowance of 5,000.00 and a spend of 5,200.00 the label shows -200.00 and
            ' the buyer goes on stop. No allowance row and no spend gives 0.00, which also counts
            ' as on stop.
            lblAvailToSpend.Text = Format(myPWR - mySpend, "######,##0.00")
            ' The formatted label text is parsed back to a number, so the test uses the rounded
            ' two-place value.
            If CDbl(lblAvailToSpend.Text) <= 0 Then
                lblAvailToSpend.ForeColor = Color.Firebrick
                lblYourStatus.ForeColor = Color.Firebrick
                lblYourStatus.Text = "ON STOP - Over Spending Limit"
                Call DisableButtons()
                myCanAmend = False
                myOnStop = True
                btnNewPO.Enabled = False
                ' The timer runs only while the buyer is on stop, so GetBuyersDetails keeps
                ' re-running on each tick until the buyer is back within the limit, which switches
                ' the timer off again.
                tCheckUserStatus.Enabled = True
                ' bOneCredAlert limits the alert to one per stop. It is cleared on the OK path, so
                ' a later overspend alerts again.
                If Not bOneCredAlert Then
                    Call SendPOAlert(myDad.UserId, "has gone over their Spending Limit.")
                    bOneCredAlert = True
                End If
            Else
                lblAvailToSpend.ForeColor = Color.Green
                lblYourStatus.ForeColor = Color.Green
                lblYourStatus.Text = "OK - Within Spending Limit"
                myCanAmend = True
                myOnStop = False
                btnNewPO.Enabled = True
                tCheckUserStatus.Enabled = False
                bOneCredAlert = False
            End If
        Catch ex
            ' Setting the flag makes btnCopyPO_Click refuse to save when the spend could not be
            ' read. Labels and buttons keep their previous state.
            myOnStop = True
            If myRs IsNot Nothing AndAlso myRs.State = ADODB.ObjectStateEnum.adStateOpen Then myRs.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving Buyer Details.", "Error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the spend check on each tick while the timer is enabled.
    ''' </summary>
    Private Sub tCheckUserStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tCheckUserStatus.Tick
        Call GetBuyersDetails()
    End Sub

    ''' <summary>
    ''' The delete button is disabled once the order has been ordered.
    ''' </summary>
    Private Sub lviewItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewItems.Click
        If myPOOrdered Then
            btnDelItem.Enabled = False
        Else
            btnDelItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the supplier, the customer and the requested delivery date, then asks for
    ''' confirmation and rechecks spend. It saves a copy under the current period, marks the new
    ''' order's lines unauthorised and sends an alert. Each later check runs only if the earlier
    ''' ones passed.
    ''' </summary>
    Private Sub btnCopyPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPO.Click
        Dim myNewPONo As Long
        Dim myErr As Boolean
        Dim myCommand As OleDb.OleDbCommand
        Dim myCommandText As String
        Dim myOldPeriodNo As String
        Dim ex As Exception

        myErr = False
        ' A blank name clears myValidSuppName here. Otherwise the flag holds whatever it is after
        ' CheckSuppName runs.
        If Not cboxSuppName.Text = "" Then
            Call CheckSuppName()
        Else
            s3GBCode.cMsgBoxOK("Ok", "The Supplier Name is blank.", "Supplier Name Error")
            cboxSuppName.Focus()
            myValidSuppName = False
        End If

        If myValidSuppName Then
            ' The customer is checked only when the supplier is valid. The test at the end needs
            ' both flags, so an old customer flag cannot let an invalid supplier through.
            If Not cboxCustName.Text = "" Then
                Call CheckCustName()
            Else
                s3GBCode.cMsgBoxOK("Ok", "The Customer Name is blank.", "Customer Name Error")
                cboxCustName.Focus()
                myValidCustName = False
            End If
        End If

        If myValidSuppName Then
            ' Text typed into the box that matches no list entry leaves SelectedIndex at -1, so
            ' such a name is rejected even after the name check.
            If cboxSuppName.SelectedIndex < 0 Then
                myValidSuppName = False
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Index is not valid. Please re-select.", "Supplier Error")
            End If
        End If

        If myValidCustName Then
            If cboxCustName.SelectedIndex < 0 Then
                myValidCustName = False
                s3GBCode.cMsgBoxOK("Ok", "The Customer Index is not valid. Please re-select.", "Customer Error")
            End If
        End If

        If myValidSuppName And myValidCustName Then
            If Not myErr Then
                ' The delivery date is checked only when the box is ticked.
                If chkReqDelDate.Checked Then
                    ' Compares dates only, so today is accepted.
                    If dtpReqDelDate.Value.Date < Now.Date Then
                        myErr = True
                        s3GBCode.cMsgBoxOK("Ok", "You cannot Request a Delivery Date in the Past. Please check and Amend.", "Date Error")
                    End If
                End If
            End If

            If Not myErr Then
                Try
                    ' The copy goes ahead only when cMsgBox returns 1 for the first button, Yes.
                    If s3GBCode.cMsgBox("Yes", "No", "Copy this Purchase Order to a New UnAuthorised Purchase Order?", "Confirm Copy") = 1 Then
                        ' Spend is read again right before saving, because another order may have
                        ' used up the allowance since the form opened.
                        Call GetBuyersDetails()
                        If myOnStop Then
                            s3GBCode.cMsgBoxOK("Ok", "Your User Status is now 'ON STOP - Over Spending Limit'. P.O. cannot be Saved.", "User Status Changed")
                        Else
                            ' lblPeriodNo shows the current period only while SavePO runs and is
                            ' then restored, so the form keeps showing the source order's period.
                            myOldPeriodNo = lblPeriodNo.Text
                            lblPeriodNo.Text = myCurrentPeriod
                            ' myNewPONo is still 0 here. After SavePO returns, it is the order
                            ' number used in the update and in both messages.
                            Dim mySaved As Long = SavePO(myNewPONo)
                            lblPeriodNo.Text = myOldPeriodNo
                            ' SavePO gives 0 when the copy was not stored whole; it has said so.
                            If mySaved = 0 Then Exit Sub
                            myCommand = New OleDb.OleDbCommand()
                            With myDad
                                'MAKE SURE WE DONT AFFECT HISTORY
                                myCommandText = "UPDATE s3POLINE SET pAUTH = 'N', "
                                ' Str puts a leading space before the user id, so an id of 42 is
                                ' written into these text fields as ' 42'.
                                myCommandText &= "pADDEDBY = '" & Str(myDad.UserId) & "', "
                                myCommandText &= "pLASTUPDBY = '" & Str(myDad.UserId) & "' "
                                ' Only the lines of the new order are reset, so the source order's
                                ' lines keep their authorisation.
                                myCommandText &= "WHERE pPONO= '" & myNewPONo.ToString & "'"
                                myCommand.CommandText = myCommandText
                                myCommand.Connection = .myOleConnection
                                myCommand.ExecuteScalar()
                            End With
                            ' The alert goes out only after the new lines have been reset to
                            ' unauthorised.
                            Call SendPOAlert(myDad.UserId, "has added a New P.O.(" & myNewPONo.ToString & ") and it is waiting for you to Authorise.")
                            s3GBCode.cMsgBoxOK("Ok", "Purchase Order was Copied to New No " & myNewPONo.ToString & " and is waiting for Authorisation.", "Copy Completed")
                        End If
                    End If
                Catch ex
                    ' Any failure in the confirm, save or update steps ends with this one generic
                    ' message.
                    s3GBCode.cMsgBoxOK("Ok", "Error Copying P.O.", "Error")
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    Private Sub btnAddSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSupp.Click

    End Sub

    Private Sub btnAddCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCust.Click

    End Sub

    Private Sub lviewItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewItems.SelectedIndexChanged

    End Sub

    Private Sub cboxCustName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCustName.TextChanged

    End Sub

    ''' <summary>
    ''' KeyData includes modifier keys, so only a plain Enter is passed on to the double-click
    ''' handler.
    ''' </summary>
    Private Sub lviewItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lviewItems.KeyDown
        If e.KeyData = Keys.Enter Then
            Call lviewItems_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Counts the matching stock rows first and stops on zero or on more than 3000 rows. Otherwise
    ''' it fetches the rows. A single row fills the item fields at once, and several rows go to a
    ''' picker where the user ticks one.
    ''' </summary>
    Private Sub btnCodeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodeSearch.Click
        Dim mySQL As String
        Dim lsvTemp As ListView
        Dim lsvPicked As ListView
        Dim myRs As ADODB.Recordset
        Dim myItem As Integer
        Dim myGoAhead As Boolean
        Dim myTooMany As Boolean
        Dim mySuppId As String
        Dim ex As Exception
        Dim ex2 As Exception

        ' Both a supplier name and a non-blank code are required before any query runs.
        If Not cboxSuppName.Text = "" And Not Trim(txtCode.Text) = "" Then
            mySQL = ""
            myRs = New ADODB.Recordset
            myGoAhead = False
            myTooMany = False
            ' The label is parsed to a Long and turned back into text, so only a number goes into
            ' the SQL. A non-numeric label makes CLng throw here.
            mySuppId = CLng(lblSUPID.Text).ToString

            Cursor.Current = Cursors.WaitCursor
            ' AND binds tighter than OR, so a row counts when it is not made in, belongs to this
            ' supplier, and either our code or the supplier code starts with the typed text.
            ' Typing "AB" matches "AB100" in either column. Quotes are doubled, but % and _ in the
            ' text still act as wildcards.
            mySQL = "SELECT COUNT(s3STOCKDESCRIPTION.sOURCODE) AS RECCOUNT "
            mySQL &= "FROM s3STOCKSUPPLIERS RIGHT OUTER JOIN s3RANGES RIGHT OUTER JOIN " _
                & "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID ON " _
                & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID RIGHT OUTER JOIN " _
                & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " _
                & "WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '" & Replace(txtCode.Text, "'", "''") & "%') " _
                & "AND (s3STOCKDESCRIPTION.sMADEIN = 'false') " _
                & "AND (s3STOCKSUPPLIERS.sSUPPLIERID = " & mySuppId & ") OR " _
                & "(s3STOCKDESCRIPTION.sMADEIN = 'false') AND (s3STOCKSUPPLIERS.sSUPPLIERID = " & mySuppId & ") AND " _
                & "(s3STOCKSUPPLIERS.sSUPPCODE LIKE '" & Replace(txtCode.Text, "'", "''") & "%')"

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' With no matches, myGoAhead is set so the rest of the search is skipped.
            If myRs.Fields("RECCOUNT").Value < 1 Then
                myValidItemCode = False
                myGoAhead = True
                s3GBCode.cMsgBoxOK("Ok", "No matches found for the Supplier against Our Stock Codes or Supplier Stock Codes.", "No Items Found")
                Try
                    myRs.Close()
                Catch ex
                End Try
            End If
            If Not myGoAhead Then
                ' For example, 4500 matches shows as "4,500" and the search stops without loading
                ' any rows.
                If myRs.Fields("RECCOUNT").Value > 3000 Then
                    myGoAhead = True
                    myTooMany = True
                    s3GBCode.cMsgBoxOK("Ok", Format(myRs.Fields("RECCOUNT").Value, "##,##").ToString & " codes have been found and will take to long to display. Please try and narrow the search.", "To many Codes")
                    myRs.Close()
                Else
                    Try
                        myRs.Close()
                    Catch ex2
                    End Try

                    ' This query uses the same joins and filters as the count, so it returns the
                    ' rows that were counted. PACKSIZE falls back to 1 when it is null.
                    mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, s3RANGES.rRANGENAME, s3STOCKRANGECOSTING.sLISTPRICE,"
                    mySQL &= "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKRANGECOSTING.SYSID AS ID, "
                    mySQL &= "ISNULL(s3STOCKSUPPLIERS.sPACKSIZE,1) AS PACKSIZE "

                    mySQL &= "FROM s3STOCKSUPPLIERS RIGHT OUTER JOIN s3RANGES RIGHT OUTER JOIN " _
                        & "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID ON " _
                        & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID RIGHT OUTER JOIN " _
                        & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " _
                        & "WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '" & Replace(txtCode.Text, "'", "''") & "%') " _
                        & "AND (s3STOCKDESCRIPTION.sMADEIN = 'false') " _
                        & "AND (s3STOCKSUPPLIERS.sSUPPLIERID = " & mySuppId & ") OR " _
                        & "(s3STOCKDESCRIPTION.sMADEIN = 'false') AND (s3STOCKSUPPLIERS.sSUPPLIERID = " & mySuppId & ") AND " _
                        & "(s3STOCKSUPPLIERS.sSUPPCODE LIKE '" & Replace(txtCode.Text, "'", "''") & "%')"

                    myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' Exactly one row fills the item fields straight from the recordset, with no
                    ' picker shown.
                    If myRs.RecordCount = 1 Then
                        myValidItemCode = True
                        txtCode.Text = myRs.Fields("sSUPPCODE").Value
                        txtDesc.Text = myRs.Fields("sSUPPDESC").Value
                        txtItemValue.Text = myRs.Fields("sRETAILCOST").Value
                        txtOurCode.Text = myRs.Fields("sOURCODE").Value
                        lblItemID.Text = myRs.Fields("ID").Value
                        txtPackSize.Text = myRs.Fields("PACKSIZE").Value
                        txtQty.Focus()
                        Cursor.Current = Cursors.Default
                    Else
                        If Not myTooMany Then
                            Cursor.Current = Cursors.WaitCursor
                            lsvTemp = New System.Windows.Forms.ListView
                            ' The picker columns follow the order of the SELECT list. The ID
                            ' column has width 0, so it is hidden but still carried.
                            lsvTemp.Columns.Add("Our Code", 20, HorizontalAlignment.Left)
                            lsvTemp.Columns.Add("Description", 30, HorizontalAlignment.Left)
                            lsvTemp.Columns.Add("Supp Code", 20, HorizontalAlignment.Left)
                            lsvTemp.Columns.Add("Description", 30, HorizontalAlignment.Left)
                            lsvTemp.Columns.Add("Range", 30, HorizontalAlignment.Left)
                            lsvTemp.Columns.Add("List Price £", 20, HorizontalAlignment.Right)
                            lsvTemp.Columns.Add("Retail Price £", 20, HorizontalAlignment.Right)
                            lsvTemp.Columns.Add("Comm Price £", 20, HorizontalAlignment.Right)
                            lsvTemp.Columns.Add("ID", 0, HorizontalAlignment.Right)
                            lsvTemp.Columns.Add("PackSize", 20, HorizontalAlignment.Right)

                            lsvPicked = s3GBCode.DbPicker("Tick a Code or Click Ok to Exit", myDad.myConnection, lsvTemp, mySQL)
                            Cursor.Current = Cursors.Default
                            If lsvPicked.Items.Count > 0 Then
                                Dim mySelected As Integer
                                mySelected = -1
                                ' If several rows are ticked, the last ticked row wins.
                                For myItem = 0 To lsvPicked.Items.Count - 1
                                    If lsvPicked.Items(myItem).Checked Then
                                        mySelected = myItem
                                    End If
                                Next

                                ' If nothing is ticked, the item fields and myValidItemCode are
                                ' left as they were.
                                If mySelected > -1 Then
                                    myValidItemCode = True
                                    ' These indexes follow the column order above: 2 is the
                                    ' supplier code, 3 the supplier description, 6 the retail
                                    ' price, 0 our code, 8 the hidden ID and 9 the pack size. They
                                    ' fill the same fields as the single-row case.
                                    txtCode.Text = lsvPicked.Items(mySelected).SubItems(2).Text
                                    txtDesc.Text = lsvPicked.Items(mySelected).SubItems(3).Text
                                    txtItemValue.Text = lsvPicked.Items(mySelected).SubItems(6).Text
                                    txtOurCode.Text = lsvPicked.Items(mySelected).SubItems(0).Text
                                    lblItemID.Text = lsvPicked.Items(mySelected).SubItems(8).Text
                                    txtPackSize.Text = lsvPicked.Items(mySelected).SubItems(9).Text
                                    txtQty.Focus()
                                End If
                            Else
                            End If
                            ' Both list views are disposed once the chosen values have been copied
                            ' out.
                            lsvPicked.Dispose()
                            lsvTemp.Dispose()
                        End If
                    End If
                    ' Closes the second recordset in both the single-row and the picker branches.
                    myRs.Close()
                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must enter a Supplier and Code before you can search.", "Error")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any s3STOCKDESCRIPTION row has exactly this code as our code. Quotes are
    ''' doubled before the code is placed in the SQL.
    ''' </summary>
    Private Function CheckCodeExists(ByVal myCode As String) As Boolean
        Dim mySQL As String = ""
        Dim myRs As New ADODB.Recordset
        CheckCodeExists = False
        mySQL = "SELECT * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(myCode, "'", "''") & "'"
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            CheckCodeExists = True
        End If
        myRs.Close()
    End Function

    ''' <summary>
    ''' Inserts a description row with a new SYSID from GetNewSeed. txtDesc is used for both
    ''' descriptions, txtCode for our code and MainCode for the stock id, with the stock type looked
    ''' up by code "23". An insert error is shown in a message box, and the seed is returned either
    ''' way.
    ''' </summary>
    Private Function ADDDESCRIPTION(ByVal MainCode As Long) As Long
        Dim mySQL As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim mySeed As String = s3GBCode.GetNewSeed(myDad).ToString
        mySQL = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH,sSOLDBY) VALUES (" _
                & mySeed & ",'" & CheckString(txtDesc.Text) _
                & "','" & CheckString(txtDesc.Text) & "'," _
                & GetSYSIDfromTEXT("s3STOCKTYPES", "sTYPECODE", "23").ToString _
                & ",'" & CheckString(txtCode.Text) _
                & "'," & MainCode.ToString _
                & ",0,0,0,0,'E')"

        myCommand.Connection = myDad.myOleConnection

        myCommand.CommandText = mySQL
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return CLng(mySeed)
    End Function

    ''' <summary>
    ''' Returns the SYSID of the first row in the given table whose field equals the text. Table and
    ''' field names go into the SQL as they are, and the value is sent as a positional ? parameter.
    ''' With no matching row, ExecuteScalar returns Nothing, the ToString call throws, the error is
    ''' caught and 0 is returned.
    ''' </summary>
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim mysysid As Long
        Dim Command As New OleDb.OleDbCommand("SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        Command.Parameters.AddWithValue("@FieldText", sFieldText)
        Try
            mysysid = CLng(Command.ExecuteScalar().ToString)
        Catch ex As Exception

        End Try
        Return mysysid
    End Function

    ''' <summary>
    ''' Inserts a structure row for MainCode with a new seed. It has zero dimensions, edges from
    ''' getEdge, twelve zero groove values, the material type whose sTYPE is "15" and the handing
    ''' whose hCODE is "U". The seed is returned even if the insert fails.
    ''' </summary>
    Private Function ADDStructure(ByVal MainCode As Long) As Long
        Dim mySQL As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim mySeed As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim myEdge As String
        Dim myHanding As String
        Dim myX As Double = 0
        Dim myY As Double = 0
        Dim myZ As Double = 0

        myEdge = "No Edge"
        myHanding = "U"


        mySQL = "INSERT INTO s3STOCKSTRUCTURE ("
        mySQL &= "SYSID,"
        mySQL &= "sSTOCKID,"
        mySQL &= "sX,"
        mySQL &= "sY,"
        mySQL &= "sZ,"
        mySQL &= "sEDGE1,"
        mySQL &= "sEDGE2,"
        mySQL &= "sEDGE3,"
        mySQL &= "sEDGE4,"
        mySQL &= "sGROOVE1x,"
        mySQL &= "sGROOVE2x,"
        mySQL &= "sGROOVE3x,"
        mySQL &= "sGROOVE4x,"
        mySQL &= "sGROOVE1y,"
        mySQL &= "sGROOVE2y,"
        mySQL &= "sGROOVE3y,"
        mySQL &= "sGROOVE4y,"
        mySQL &= "sGROOVE1z,"
        mySQL &= "sGROOVE2z,"
        mySQL &= "sGROOVE3z,"
        mySQL &= "sGROOVE4z,"
        mySQL &= "sMATERIALTYPE,"
        mySQL &= "sHANDING"
        mySQL &= ") VALUES ("

        ' The values follow the column list in order: seed, stock id, three dimensions, four
        ' edges, twelve grooves, material and handing, 23 in all, matching the 23 columns.
        mySQL &= mySeed & ","
        mySQL &= MainCode.ToString & ","
        mySQL &= myX.ToString & ","
        mySQL &= myY.ToString & ","
        mySQL &= myZ.ToString & ","
        ' Each edge calls getEdge again, and each call returns "0" for every edge.
        mySQL &= getEdge(myEdge).edge1 & "," 'edge1
        mySQL &= getEdge(myEdge).edge2 & "," 'edge2
        mySQL &= getEdge(myEdge).edge3 & "," 'edge3
        mySQL &= getEdge(myEdge).edge4 & "," 'edge4
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= "0,"
        mySQL &= GetSYSIDfromTEXT("s3MATERIALTYPE", "sTYPE", "15").ToString & ","
        mySQL &= GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", myHanding).ToString & ")"

        myCommand.Connection = myDad.myOleConnection

        myCommand.CommandText = mySQL
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return CLng(mySeed)
    End Function

    ''' <summary>
    ''' Sets all four edges to "0" whatever sEdge holds.
    ''' </summary>
    Private Function getEdge(ByVal sEdge As String) As Edgeinfo
        Dim sEd As Edgeinfo
        sEd.edge1 = "0"
        sEd.edge2 = "0"
        sEd.edge3 = "0"
        sEd.edge4 = "0"
        Return sEd
    End Function

End Class
