' Builds the purchase-order authorisation screen: it lists orders the current user may authorise,
' shows one order's header, and works out the user's credit position. FormStart sets a default
' seven-day date range, then fills the order list. It picks two password letter positions, finds
' the current accounting period and then computes the credit figures. The order matters, because
' CalcCreditDetails reads the period fields that CalcPeriodNo sets. GetMainPODetails later relies
' on myUserCreditLimit from CalcCreditDetails to decide whether the authorise controls stay
' enabled.
Imports ADODB

Partial Public Class frmPOAuth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event, not on each activation, so the skin is applied once before
    ''' the form is first shown.
    ''' </summary>
    Private Sub frmPOAuth_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        s3GBCode.Skin(Me)

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing the mymum flag cannot stop the
    ''' screen entry being removed through DelUserScreen. Errors from either step are swallowed.
    ''' </summary>
    Private Sub frmPOAuth_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bPOAuth = False
        Catch ex As Exception
            'TO PICK CASES OF USER USING X BUTTOM NOT FORM CLOSE BUTTON
        End Try
        Try

            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
            'FORGET TO HANDLE THE ERROR
        End Try
    End Sub

#Region "Start Up"

    Public Sub FormStart()
        dtpFrom.Value = Now.AddDays(-7)
        dtpTo.Value = Now
        POItemHeadings()
        ' Dates are written as MM/dd/yyyy text, so times are dropped. A run on 15 March searches
        ' 03/08 to 03/15. The empty second argument means no order-number filter.
        PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        GeneratePassChars()
        ' CalcPeriodNo must come first: CalcCreditDetails uses myCurrentPeriod, the period dates
        ' and myPeriodOneStartDate that it fills.
        CalcPeriodNo()
        CalcCreditDetails()
    End Sub

#End Region


#Region "List Initialisation"

    ''' <summary>
    ''' Column order fixes the sub-item index each row of lviewItems fills, so adding or moving a
    ''' column shifts every later index. Widths are in pixels.
    ''' </summary>
    Private Sub POItemHeadings()

        lviewItems.Columns.Clear()
        lviewItems.Columns.Add("Authorised", 65, HorizontalAlignment.Right)
        lviewItems.Columns.Add("Code", 115, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Qty", 58, HorizontalAlignment.Right)
        lviewItems.Columns.Add("Description", 290, HorizontalAlignment.Left)
        lviewItems.Columns.Add("N/R", 40, HorizontalAlignment.Center)
        lviewItems.Columns.Add("I/E", 40, HorizontalAlignment.Center)
        lviewItems.Columns.Add("£ Value", 80, HorizontalAlignment.Right)
        lviewItems.Columns.Add("Vatable", 50, HorizontalAlignment.Right)
        lviewItems.Columns.Add("£ VAT", 50, HorizontalAlignment.Right)
        lviewItems.Columns.Add("£ Total", 50, HorizontalAlignment.Right)
        lviewItems.Columns.Add("Our Code", 60, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Employee Name", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Dept", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Ref", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Cust Name", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Cust Ref", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Job No", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Emp ID", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDBY", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDTIME", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDDATE", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDBY", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDTIME", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDDATE", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHBY", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHTIME", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHDATE", 50, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Reads and decrypts the user's stored password and chooses two letter positions to ask for.
    ''' The letters go into myPassChar1 and myPassChar2 for later comparison, and only the 1-based
    ''' positions are shown on the labels.
    ''' </summary>
    Private Sub GeneratePassChars()
        Dim myPW As String
        Dim myFirstRandom As Integer
        Dim mySecondRandom As Integer
        Dim mySQLQuery As String

        Dim myRecordSet As New ADODB.Recordset
        mySQLQuery = "SELECT PASSWORD FROM s3USER WHERE SYSID='" & Str(myDad.UserId) & "'"
        myRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myPW = Decrypt(myRecordSet.Fields("PASSWORD").Value)
        myRecordSet.Close()
        ' The first position always falls in the first half. Length 8 gives (8+1)\2 = 4, so
        ' positions 1 to 4. Length 7 also gives 4.
        myFirstRandom = RandomBelow((Len(myPW) + 1) \ 2) + 1
        ' The second position must come after the halfway point. CInt rounds halves to even, so 7
        ' characters give CInt(3.5) = 4 (positions 5 to 7) and 9 characters give CInt(4.5) = 4
        ' (positions 5 to 9). With 9 characters the first position can also be 5, which is why the
        ' loop also requires the two to differ. With fewer than two characters the loop finishes at
        ' once and both positions are 1.
        Do
            mySecondRandom = RandomBelow(Len(myPW)) + 1
        Loop Until Len(myPW) < 2 Or (mySecondRandom <> myFirstRandom And mySecondRandom > CInt(Len(myPW) / 2))
        myPassChar1 = Mid(myPW, myFirstRandom, 1)
        myPassChar2 = Mid(myPW, mySecondRandom, 1)
        lblLetter1.Text = myFirstRandom.ToString
        lblLetter2.Text = mySecondRandom.ToString

    End Sub

    ''' <summary>
    ''' Returns a uniform value from 0 to n-1 using the cryptographic generator, and 0 when n is
    ''' zero or negative. myLimit is the largest multiple of n that fits in a UInteger. Draws at or
    ''' above it are retried, so Mod does not favour small results. For n = 2 the limit is
    ''' 4294967294, so only the top two values are redrawn. For n = 3 it equals UInteger.MaxValue,
    ''' so only that single value is redrawn.
    ''' </summary>
    Private Function RandomBelow(ByVal n As Integer) As Integer
        If n <= 0 Then Return 0
        Dim myBytes(3) As Byte
        Dim myValue As UInteger
        Dim myLimit As UInteger = (UInteger.MaxValue \ CUInt(n)) * CUInt(n)
        Using myRng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Do
                myRng.GetBytes(myBytes)
                myValue = BitConverter.ToUInt32(myBytes, 0)
            Loop While myValue >= myLimit
        End Using
        Return CInt(myValue Mod CUInt(n))
    End Function

    ''' <summary>
    ''' Fills the credit labels from three queries: the user's limits, the year-to-date authorised
    ''' spend and the current-period spend.
    ''' </summary>
    Private Sub CalcCreditDetails()
        Dim myRecordSet As New ADODB.Recordset
        Dim myCurrentBal As Decimal
        Dim myPeriodSpend As Decimal
        Dim myLastPeriodCredit As Decimal
        Dim myQuery As String
        Dim myRecs As Long


        myQuery = "SELECT s3PURCHASINGPOWER.CREDITLIMIT,s3PURCHASINGPOWER.ANNUALSPEND FROM s3PURCHASINGPOWER "
        myQuery += "LEFT OUTER JOIN "
        myQuery += "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
        myQuery += "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myRecs = myRecordSet.RecordCount
        ' When the user has no purchasing-power row, both labels show 0.00 but myUserCreditLimit
        ' keeps whatever value it already had. myLastPeriodCredit stays 0.
        If myRecs > 0 Then
            myRecordSet.MoveFirst()
            myUserCreditLimit = myRecordSet.Fields("CREDITLIMIT").Value
            lblCreditLimit.Text = Format(myUserCreditLimit, "######,##0.00")
            lblAnnualAllowance.Text = Format(myRecordSet.Fields("ANNUALSPEND").Value, "######,##0.00")
            myLastPeriodCredit = myRecordSet.Fields("ANNUALSPEND").Value

        Else
            lblCreditLimit.Text = "0.00"
            lblAnnualAllowance.Text = "0.00"
        End If
        myRecordSet.Close()
        lblCreditDetails.Text = "Credit Details (Current Period No. is " & myCurrentPeriod.ToString & ")"

        ' Sums authorised order totals since the start of period one of the current year, counting
        ' orders the user placed or authorised.
        myQuery = "SELECT SUM(pTOTAL) as myCURRENTBAL FROM s3POMAIN WHERE pAUTH='Y' AND pORDEREDBY=" & Str(myDad.UserId)
        myQuery += " AND pDATE>='" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "'"
        myQuery += " OR pAUTH='Y' AND pAUTHBY =" & Str(myDad.UserId)
        myQuery += " AND pDATE>='" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "'"
        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myCurrentBal = 0.0
        ' SUM returns NULL when no rows match, so DBNull is shown and treated as zero.
        If myRecordSet.Fields("myCURRENTBAL").Value Is System.DBNull.Value Then
            lblCurrentBal.Text = "0.00"
            myCurrentBal = 0.0
        Else
            lblCurrentBal.Text = Format(myRecordSet.Fields("myCURRENTBAL").Value, "######,##0.00")
            myCurrentBal = Format(myRecordSet.Fields("myCURRENTBAL").Value, "######,##0.00")
        End If
        myRecordSet.Close()

        ' Same sum, limited to the current period's start and end dates.
        myQuery = "SELECT SUM(pTOTAL) as myPSPEND FROM s3POMAIN WHERE pAUTH='Y' AND pORDEREDBY=" & Str(myDad.UserId)
        myQuery += " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
        myQuery += " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
        myQuery += " OR pAUTH='Y' AND pAUTHBY =" & Str(myDad.UserId)
        myQuery += " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
        myQuery += " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myPeriodSpend = 0.0
        If myRecordSet.Fields("myPSPEND").Value Is System.DBNull.Value Then
            lblPeriodSpend.Text = "0.00"
            myPeriodSpend = 0.0
        Else
            lblPeriodSpend.Text = Format(myRecordSet.Fields("myPSPEND").Value, "######,##0.00")
            myPeriodSpend = myRecordSet.Fields("myPSPEND").Value
        End If
        myRecordSet.Close()
        ' Available spend is the annual allowance minus the year-to-date authorised total.
        lblAvailSpend.Text = Format(myLastPeriodCredit - myCurrentBal, "######,##0.00")
        ' Spreads what is left over the remaining periods, counting the current one. With 12
        ' periods, period 4, an allowance of 9000 and 1800 spent, the result is 7200 / (12 - 3) =
        ' 800.00.
        lblAvailPeriodSpend.Text = Format((myLastPeriodCredit - myCurrentBal) / (myNoOfPeriods - (myCurrentPeriod - 1)), "######,##0.00")

    End Sub

    ''' <summary>
    ''' Makes two passes over s3ACCOUNTPERIODS. The first finds the period whose start and end
    ''' enclose today. If several match, the last one read wins; if none does, the period fields
    ''' keep their earlier values. The second pass finds period 1 of that same year. Rows with no
    ''' start date are skipped in both passes.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim iCount As Integer
        Dim myDate As Date

        Dim myRecordSet As New ADODB.Recordset

        myDate = Now.Date
        Dim mySQLQuery As String
        mySQLQuery = "SELECT * FROM s3ACCOUNTPERIODS"
        myRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If myRecordSet.RecordCount > 0 Then

            For iCount = 1 To myRecordSet.RecordCount

                If myRecordSet.Fields("pPERIODSTART").Value Is System.DBNull.Value = True Then
                Else
                    If (myDate >= myRecordSet.Fields("pPERIODSTART").Value) And (myDate <= myRecordSet.Fields("pPERIODEND").Value) Then
                        myCurrentPeriod = myRecordSet.Fields("pPERIODNO").Value
                        myPeriodStartDate = myRecordSet.Fields("pPERIODSTART").Value
                        myPeriodEndDate = myRecordSet.Fields("pPERIODEND").Value
                        myPeriodYear = myRecordSet.Fields("pYEAR").Value
                    Else
                    End If
                End If

                myRecordSet.MoveNext()
            Next

            ' The first loop leaves the cursor past the last row, so it is rewound before the
            ' second scan.
            myRecordSet.MoveFirst()
            For iCount = 1 To myRecordSet.RecordCount

                If myRecordSet.Fields("pPERIODSTART").Value Is System.DBNull.Value = True Then
                ElseIf (myRecordSet.Fields("pYEAR").Value = myPeriodYear) And (myRecordSet.Fields("pPERIODNO").Value = 1) Then
                    myPeriodOneStartDate = myRecordSet.Fields("pPERIODSTART").Value
                End If

                myRecordSet.MoveNext()
            Next

        End If

        myRecordSet.Close()

    End Sub

    ''' <summary>
    ''' Lists orders whose orderer's purchasing power names the current user as an authoriser,
    ''' newest order number first. myPONoFilter is appended straight after myDateFilter, so it must
    ''' be empty or begin with " AND ".
    ''' </summary>
    Private Sub PopPOList(ByVal myDateFilter As String, ByVal myPONoFilter As String)
        Try

            Dim mySQLQuery As String
            Dim myRecordSet As New ADODB.Recordset
            Dim myPOValue As Long
            Dim myPOIcon As Integer
            Dim myAuthStatus As String
            Dim myRecCount As Long
            Dim iCount As Integer
            Dim myBackColour As System.Drawing.Color
            Dim myForeColour As System.Drawing.Color
            Dim myLVItem As ListViewItem

            myAuthStatus = ""
            mySQLQuery = "SELECT s3POMAIN.pPONO, s3POMAIN.pAUTH, " & _
                         "ISNULL(s3POMAIN.pORDERED, 'N') AS ORDERED, s3POMAIN.pORDEREDBY, " & _
                         "s3PURCHASINGAUTH.pUSERID " & _
                         "FROM s3STAFF LEFT OUTER JOIN s3POMAIN ON " & _
                         "s3STAFF.USERid = s3POMAIN.pORDEREDBY RIGHT OUTER JOIN " & _
                         "s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN " & _
                         "s3PURCHASINGAUTH ON s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID " & _
                         "WHERE " & myDateFilter & myPONoFilter & " AND s3PURCHASINGAUTH.pUSERID = " & _
                         myDad.UserId.ToString & " ORDER BY pPONO DESC"

            myRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            myRecCount = myRecordSet.RecordCount
            lviewPOList.Items.Clear()
            If myRecCount > 0 Then
                myRecordSet.MoveFirst()

                For iCount = 0 To myRecCount - 1
                    myPOValue = myRecordSet.Fields("pPONO").Value
                    ' pAUTH values Y, N and P map to icon indexes 0, 1 and 2. For any other value,
                    ' neither variable is reset, so the row takes the previous row's status and
                    ' icon.
                    If myRecordSet.Fields("pAUTH").Value = "Y" Then
                        myAuthStatus = "AUTHORISED"
                        myPOIcon = 0
                    End If
                    If myRecordSet.Fields("pAUTH").Value = "N" Then
                        myAuthStatus = "NOT AUTHORISED"
                        myPOIcon = 1
                    End If
                    If myRecordSet.Fields("pAUTH").Value = "P" Then
                        myAuthStatus = "PART AUTHORISED"
                        myPOIcon = 2
                    End If
                    ' ORDERED comes from ISNULL in the query, so an order with no ordered flag
                    ' counts as N and is shown red.
                    If myRecordSet.Fields("ORDERED").Value = "Y" Then
                        myForeColour = Color.Black
                        myBackColour = Color.GreenYellow
                    Else
                        myForeColour = Color.Black
                        myBackColour = Color.Red
                    End If
                    myLVItem = New ListViewItem(myPOValue.ToString, myPOIcon)
                    ' Without this, the sub-item would take the item's colours and the green or
                    ' red marking would not appear.
                    myLVItem.UseItemStyleForSubItems = False
                    myLVItem.SubItems.Add(myAuthStatus)
                    myLVItem.SubItems.Add(myRecordSet.Fields("ORDERED").Value, myForeColour, myBackColour, lviewPOList.Font)
                    lviewPOList.Items.AddRange(New System.Windows.Forms.ListViewItem() {myLVItem})
                    myRecordSet.MoveNext()
                Next

            End If


            lblListHead.Text = "P.O.'s (" & myRecCount.ToString & ")"

            myRecordSet.Close()

        Catch ex As Exception
            ' Any failure, including a bad filter, ends in this message. Rows added before the
            ' error stay in the list.
            cMsgBoxOK("Ok", "Error Populating P.O. List.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the header of the order selected in lviewPOList; it needs a selection, since it reads
    ''' SelectedItems(0). The first column's text is the order number used in the WHERE clause.
    ''' s3STAFF is joined twice: SF for the orderer and SF1 for the authoriser.
    ''' </summary>
    Private Sub GetMainPODetails()
        Dim mySQLQuery As String
        Dim myRecordSet As New ADODB.Recordset

        mySQLQuery = "SELECT POM.pPONO, POM.pTIME ,POM.pDATE, SUPP.sCOMPANYNAME AS SUPPNAME, CUST.NAME AS CUSTNAME, "
        mySQLQuery = mySQLQuery & "POM.pORDEREDBY, SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POM.pVALUEEXVAT, "
        mySQLQuery = mySQLQuery & "POM.pVAT, POM.pTOTAL ,POM.pAUTH ,SF1.FORENAME AS AFORENAME, SF1.SURNAME AS ASURNAME, "
        mySQLQuery = mySQLQuery & "POM.pAUTHBY, POM.pAUTHTIME, POM.PAUTHDATE "
        mySQLQuery = mySQLQuery & "FROM s3POMAIN POM LEFT OUTER JOIN "
        mySQLQuery = mySQLQuery & "s3SUPPLIERS SUPP ON POM.pSUPPNAME = SUPP.SYSID LEFT OUTER JOIN "
        mySQLQuery = mySQLQuery & "s3CUSTOMER CUST ON POM.pCUSTNAME = CUST.SYSID LEFT OUTER JOIN "
        mySQLQuery = mySQLQuery & "s3STAFF SF1 ON POM.pAUTHBY = SF1.USERid LEFT OUTER JOIN "
        mySQLQuery = mySQLQuery & "s3STAFF SF ON POM.pORDEREDBY = SF.USERid "
        mySQLQuery = mySQLQuery & "WHERE POM.pPONO=" & lviewPOList.SelectedItems(0).SubItems(0).Text

        myRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        myOrderedBy = myRecordSet.Fields("pORDEREDBY").Value

        lblSuppName.Text = FixNull(myRecordSet.Fields("SUPPNAME").Value)
        lblCustName.Text = FixNull(myRecordSet.Fields("CUSTNAME").Value)
        lblOrderedBy.Text = myRecordSet.Fields("FORENAME").Value + " " + myRecordSet.Fields("SURNAME").Value


        ' Authoriser name, time and date are shown only for fully authorised orders.
        ' Part-authorised and unauthorised orders get blank labels.
        If myRecordSet.Fields("pAUTH").Value = "Y" Then
            If myRecordSet.Fields("pAUTHBY").Value Is System.DBNull.Value Then
                lblAuthBy.Text = ""
            Else
                lblAuthBy.Text = myRecordSet.Fields("AFORENAME").Value + " " + myRecordSet.Fields("ASURNAME").Value
            End If

            If myRecordSet.Fields("pAUTHTIME").Value Is System.DBNull.Value Then
                lblAuthTime.Text = ""
            Else
                lblAuthTime.Text = Format(myRecordSet.Fields("pAUTHTIME").Value, "HH:mm")
            End If

            If myRecordSet.Fields("pAUTHDATE").Value Is System.DBNull.Value Then
                lblAuthDate.Text = ""
            Else
                lblAuthDate.Text = myRecordSet.Fields("pAUTHDATE").Value
            End If

        Else
            lblAuthBy.Text = ""
            lblAuthTime.Text = ""
            lblAuthDate.Text = ""

        End If

        ' Each status checks its own radio button. Any other value leaves the previous selection
        ' unchanged.
        If myRecordSet.Fields("pAUTH").Value = "Y" Then
            rbAuth.Checked = True

        End If
        If myRecordSet.Fields("pAUTH").Value = "N" Then
            rbNotAuth.Checked = True
        End If
        If myRecordSet.Fields("pAUTH").Value = "P" Then
            rbPartAuth.Checked = True
        End If

        lblOrderNo.Text = myRecordSet.Fields("pPONO").Value
        lblTime.Text = Format(myRecordSet.Fields("pTIME").Value, "HH:mm")
        lblDate.Text = myRecordSet.Fields("pDATE").Value
        lblTotalExVAT.Text = Format(myRecordSet.Fields("pVALUEEXVAT").Value, "######,##0.00")
        lblVAT.Text = Format(myRecordSet.Fields("pVAT").Value, "######,##0.00")
        lblTotal.Text = Format(myRecordSet.Fields("pTOTAL").Value, "######,##0.00")
        ' The total goes through the two-decimal format before being stored, so myPOValue holds
        ' the figure as displayed.
        myPOValue = Format(myRecordSet.Fields("pTOTAL").Value, "######,##0.00")

        ' Only in edit mode is the order total compared with the user's credit limit. With a limit
        ' of 500, a total of 750.00 disables authorisation and tints the items MistyRose, while
        ' 500.00 exactly stays enabled. Outside edit mode the controls keep their current state.
        If myEditMode = True Then
            If myPOValue > myUserCreditLimit Then
                rbAuth.Enabled = False
                lviewItems.Enabled = False
                lviewItems.BackColor = System.Drawing.Color.MistyRose
            End If
            If myPOValue <= myUserCreditLimit Then
                rbAuth.Enabled = True
                lviewItems.Enabled = True
                lviewItems.BackColor = System.Drawing.Color.Honeydew
            End If
        End If

        myRecordSet.Close()


    End Sub

#End Region


End Class
