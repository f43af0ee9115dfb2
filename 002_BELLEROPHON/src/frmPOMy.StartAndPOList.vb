' Lists purchase orders in a date range, showing each order's authorisation and ordered state, and
' fills a detail panel for the order picked in the list. FormStart sets a default seven-day range,
' builds the item-list columns, loads the order list and calls UserCreditLimit. PopPOList queries
' s3POMAIN through myDad.myConnection and limits rows to the current user unless that user is in
' the purchase ledger department or has clearance 10. GetMainPODetails takes the PO number from
' the first selected list row, reads that order with its joined supplier, customer and staff
' names, and sets the labels and the Order and Reprint buttons from its state. Loading applies the
' skin, and disposal clears mymum.bPOMy and calls s3GBCode.DelUserScreen.
Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name this handles Load, not Activated, so the skin is applied once when the form
    ''' first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call s3GBCode.Skin(Me)

    End Sub
    Private Sub frmPOMy_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure resetting the flag does not stop
        ' DelUserScreen from running, and both failures are swallowed so disposal does not throw
        ' from here.
        Try
            mymum.bPOMy = False
        Catch ex As Exception
        End Try

        Try
            Call s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub FormStart()

        ' Now includes the time of day, but the filter built below formats only the date, so the
        ' range covers whole days.
        Me.dtpFrom.Value = Now.AddDays(-7)
        Me.dtpTo.Value = Now

        Call POItemHeadings()

        ' Dates are formatted month first as literal SQL text whatever the machine's culture, and
        ' an empty PO number filter is passed so only the date range applies.
        Call PopPOList("pDATE>='" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "'", "")

        Call UserCreditLimit()

        ' Hiding the text editor leaves only the control's buttons, so the user cannot type into
        ' it.
        Me.CBpoSearch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

    End Sub


    Private Sub POItemHeadings()

        ' Clearing first means a repeat call rebuilds the 29 columns instead of appending
        ' duplicates; their order fixes the subitem index that each item column uses.
        Me.lviewItems.Columns.Clear()
        Me.lviewItems.Columns.Add("Authorised", 65, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("Code", 115, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Qty", 58, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("Description", 290, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("N/R", 40, HorizontalAlignment.Center)
        Me.lviewItems.Columns.Add("I/E", 40, HorizontalAlignment.Center)
        Me.lviewItems.Columns.Add("£ Value", 80, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("Vatable", 50, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("£ VAT", 50, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("£ Total", 50, HorizontalAlignment.Right)
        Me.lviewItems.Columns.Add("Our Code", 60, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Employee Name", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Dept", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Ref", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Cust Name", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Cust Ref", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Job No", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Emp ID", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("ADDEDBY", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("ADDEDTIME", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("ADDEDDATE", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("LASTUPDBY", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("LASTUPDTIME", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("LASTUPDDATE", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("AUTHBY", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("AUTHTIME", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("AUTHDATE", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Status", 50, HorizontalAlignment.Left)
        Me.lviewItems.Columns.Add("Qty Rec", 50, HorizontalAlignment.Left)

    End Sub


    ''' <summary>
    ''' Both filters are pasted straight after WHERE with nothing between them, so myDateFilter must
    ''' be a complete condition and a non-empty myPONoFilter must begin with its own AND.
    ''' </summary>
    Private Sub PopPOList(ByVal myDateFilter As String, ByVal myPONoFilter As String)

        Dim ImageIndex As Integer
        Dim myVar As String

        Dim oRs As ADODB.Recordset
        Dim sSQL As String
        Dim nCount As Long
        Dim nRecs As Long
        Dim i As Integer
        Dim rowColor As System.Drawing.Color
        Dim bgColor As System.Drawing.Color

        Try
            oRs = New ADODB.Recordset()
            myVar = ""

            ' Purchase ledger staff and users with SecClear 10 see every order in range; everyone
            ' else also gets a pORDEREDBY condition matching their own UserId.
            If myDad.UserDept = "PURCHASE LEDGER" Or myDad.SecClear = 10 Then
                sSQL = "SELECT pPONO, pSUPPREF,pAUTH,ISNULL(pORDERED, 'N') AS ORDERED "
                sSQL = sSQL & "FROM s3POMAIN WHERE "
                sSQL = sSQL & myDateFilter & myPONoFilter
                sSQL = sSQL & " ORDER BY pPONO DESC"
            Else
                sSQL = "SELECT pPONO, pSUPPREF,pAUTH,ISNULL(pORDERED, 'N') AS ORDERED "
                sSQL = sSQL & "FROM s3POMAIN WHERE "
                sSQL = sSQL & myDateFilter & myPONoFilter & " AND pORDEREDBY='" & Str(myDad.UserId) & "' "
                sSQL = sSQL & " ORDER BY pPONO DESC"
            End If

            ''Authorised, Not Authorised, Part Authorised
            With oRs
                ' Cursor type 1 is a keyset cursor, which gives RecordCount a real row count; the
                ' loop below depends on it.
                .Open(sSQL, myDad.myConnection, 1, -1)
                nRecs = .RecordCount

                ' Clearing before the fill makes each call replace the list rather than add to it.
                Me.lviewPOList.Items.Clear()

                If nRecs > 0 Then
                    .MoveFirst()

                    For i = 0 To nRecs - 1

                        nCount = .Fields("pPONO").Value

                        ' Y, N and P map to a status text and image index; any other value keeps
                        ' the previous row's text and image, because myVar and ImageIndex are not
                        ' reset for each row, and a first row with such a value gets an empty text
                        ' and image 0.
                        If .Fields("pAUTH").Value = "Y" Then
                            myVar = "AUTHORISED"
                            ImageIndex = 0
                        End If

                        If .Fields("pAUTH").Value = "N" Then
                            myVar = "NOT AUTHORISED"
                            ImageIndex = 1
                        End If

                        If .Fields("pAUTH").Value = "P" Then
                            myVar = "PART AUTHORISED"
                            ImageIndex = 2
                        End If

                        ' ISNULL in the query turns a null pORDERED into N, so unordered and
                        ' never-set orders both show red and ordered ones green.
                        If .Fields("ORDERED").Value = "Y" Then
                            rowColor = Color.Black
                            bgColor = System.Drawing.Color.GreenYellow
                        Else
                            rowColor = Color.Black
                            bgColor = System.Drawing.Color.Red

                        End If

                        ' The PO number is the item text, followed by supplier ref, status text
                        ' and ordered flag; GetMainPODetails reads the PO number back from
                        ' SubItems(0).
                        Dim myitem As New ListViewItem(nCount.ToString(), ImageIndex)

                        ' Without this the colours given to the ordered subitem would be ignored
                        ' and the item's own style used.
                        myitem.UseItemStyleForSubItems = False

                        myitem.SubItems.Add(.Fields("pSUPPREF").Value)
                        myitem.SubItems.Add(myVar)
                        myitem.SubItems.Add(CStr(.Fields("ORDERED").Value), rowColor, bgColor, Me.lviewPOList.Font)

                        Me.lviewPOList.Items.AddRange(New ListViewItem() {myitem})

                        .MoveNext()
                    Next

                End If
                ' The count is shown even when it is zero, for example "P.O.'s (0)", and 12 rows
                ' give "P.O.'s (12)".
                Me.lblListHead.Text = "P.O.'s (" & nRecs.ToString & ")"

                .Close()
            End With

        Catch ex As Exception
            ' On error the list may be partly filled; the recordset is closed if still open.
            If oRs IsNot Nothing AndAlso oRs.State <> 0 Then oRs.Close()
            Call cMsgBoxOK("Ok", "Error Populating P.O. List.", "Error", False, False)
        End Try

    End Sub

    Private Sub GetMainPODetails()

        Dim oRs As ADODB.Recordset
        Dim sSQL As String

        Try
            oRs = New ADODB.Recordset

            ' With no row selected, SelectedItems(0) throws and the Catch shows the error message.
            ' Every join is a LEFT JOIN, so a missing supplier, customer or staff member yields
            ' nulls rather than no row. The staff table is joined three times: SF for pORDEREDBY,
            ' SF1 for the authoriser, and s3STAFF for pPOORDEREDBY.
            sSQL = "SELECT POM.pPONO, POM.pTIME, POM.pDATE, SUPP.sCOMPANYNAME AS SUPPNAME, CUST.NAME AS CUSTNAME, SF.FORENAME, SF.SURNAME, POM.pVALUEEXVAT, POM.pVAT, POM.pTOTAL, POM.pAUTH, SF1.FORENAME AS AFORENAME, SF1.SURNAME AS ASURNAME, POM.pAUTHBY, POM.pAUTHTIME, POM.pAUTHDATE, ISNULL(POM.pORDERED, 'N') AS ORDERED, SUPP.sEMAIL, SUPP.sFAX, SF.EMAIL, POM.pORDEREDDATETIME, POM.pREQDELDATE, POM.pPOORDEREDBY, s3STAFF.FORENAME AS ORDBYF, s3STAFF.SURNAME AS ORDBYS FROM s3POMAIN AS POM LEFT OUTER JOIN s3STAFF ON POM.pPOORDEREDBY = s3STAFF.USERid LEFT OUTER JOIN s3SUPPLIERS AS SUPP ON POM.pSUPPNAME = SUPP.SYSID LEFT OUTER JOIN s3CUSTOMER AS CUST ON POM.pCUSTNAME = CUST.SYSID LEFT OUTER JOIN s3STAFF AS SF1 ON POM.pAUTHBY = SF1.USERid LEFT OUTER JOIN s3STAFF AS SF ON POM.pORDEREDBY = SF.USERid WHERE POM.pPONO = " & CLng(Me.lviewPOList.SelectedItems(0).SubItems(0).Text)

            With oRs
                .Open(sSQL, myDad.myConnection, 1, -1)

                Me.lblSuppName.Text = FixNull(.Fields("SUPPNAME").Value)
                Me.lblCustName.Text = FixNull(.Fields("CUSTNAME").Value)
                Me.lblOrderedBy.Text = .Fields("FORENAME").Value + " " + .Fields("SURNAME").Value
                Me.txtEmail.Text = FixNull(.Fields("sEMAIL").Value)
                Me.txtFax.Text = FixNull(.Fields("sFAX").Value)
                Me.lblUSEREMAIL.Text = FixNull(.Fields("EMAIL").Value)

                ' Authoriser details appear only for fully authorised orders, and each of name,
                ' time and date is blanked on its own when its column is null.
                If .Fields("pAUTH").Value = "Y" Then
                    If .Fields("pAUTHBY").Value Is System.DBNull.Value Then
                        Me.lblAuthBy.Text = ""
                    Else
                        Me.lblAuthBy.Text = .Fields("AFORENAME").Value + " " + .Fields("ASURNAME").Value
                    End If
                    If .Fields("pAUTHTIME").Value Is System.DBNull.Value Then
                        Me.lblAuthTime.Text = ""
                    Else
                        Me.lblAuthTime.Text = Format(.Fields("pAUTHTIME").Value, "HH:mm")
                    End If
                    If .Fields("pAUTHDATE").Value Is System.DBNull.Value Then
                        Me.lblAuthDate.Text = ""
                    Else
                        Me.lblAuthDate.Text = .Fields("pAUTHDATE").Value
                    End If
                Else
                    Me.lblAuthBy.Text = ""
                    Me.lblAuthTime.Text = ""
                    Me.lblAuthDate.Text = ""
                End If

                ' Order is enabled only for an authorised order not yet ordered, and Reprint only
                ' for an authorised order already ordered. For a pAUTH value other than Y, N or P,
                ' the status label and buttons keep whatever the previous selection left.
                If .Fields("pAUTH").Value = "Y" Then
                    Me.lblAuthStatus.Text = "AUTHORISED"
                    Me.lblAuthStatus.ForeColor = Color.Green
                    If .Fields("ORDERED").Value = "Y" Then
                        Me.btnOrderPO.Enabled = False
                        Me.btnRePrint.Enabled = True
                        If .Fields("pORDEREDDATETIME").Value Is System.DBNull.Value Then
                            Me.lblOrderDateTime.Text = ""
                        Else
                            ' The time comes before the date, day first, so the label reads as
                            ' hours:minutes followed by day/month/year.
                            Me.lblOrderDateTime.Text = Format(.Fields("pORDEREDDATETIME").Value, "HH:mm dd/MM/yyyy")
                        End If

                        ' FixNull on each part means a missing staff row gives a lone space
                        ' instead of an error.
                        Me.lblPOOrdBy.Text = FixNull(.Fields("ORDBYF").Value) & " " & FixNull(.Fields("ORDBYS").Value)

                    Else
                        Me.btnOrderPO.Enabled = True
                        Me.btnRePrint.Enabled = False
                        Me.lblOrderDateTime.Text = ""
                        Me.lblPOOrdBy.Text = ""
                    End If

                End If

                If .Fields("pAUTH").Value = "N" Then
                    Me.lblAuthStatus.Text = "NOT AUTHORISED"
                    Me.lblAuthStatus.ForeColor = Color.Firebrick
                    Me.btnOrderPO.Enabled = False
                    Me.btnRePrint.Enabled = False
                    Me.lblOrderDateTime.Text = ""
                    Me.lblPOOrdBy.Text = ""
                End If
                If .Fields("pAUTH").Value = "P" Then
                    Me.lblAuthStatus.Text = "PART AUTHORISED"
                    Me.lblAuthStatus.ForeColor = Color.Blue
                    Me.btnOrderPO.Enabled = False
                    Me.btnRePrint.Enabled = False
                    Me.lblOrderDateTime.Text = ""
                    Me.lblPOOrdBy.Text = ""
                End If
                If .Fields("pREQDELDATE").Value Is System.DBNull.Value Then
                    Me.lblReqDelDate.Text = ""
                Else
                    Me.lblReqDelDate.Text = .Fields("pREQDELDATE").Value
                End If


                Me.lblOrderNo.Text = .Fields("pPONO").Value
                Me.lblTime.Text = Format(.Fields("pTIME").Value, "HH:mm")
                Me.lblDate.Text = .Fields("pDATE").Value
                ' This pattern adds thousands separators and two decimals, so 12345.6 shows as
                ' 12,345.60.
                Me.lblTotalExVAT.Text = Format(.Fields("pVALUEEXVAT").Value, "######,##0.00")
                Me.lblVAT.Text = Format(.Fields("pVAT").Value, "######,##0.00")
                Me.lblTotal.Text = Format(.Fields("pTOTAL").Value, "######,##0.00")


                .Close()
            End With

        Catch ex As Exception
            ' The recordset is closed only if it actually opened, so a failure before or during
            ' Open does not cause a second error here.
            If oRs IsNot Nothing AndAlso oRs.State <> 0 Then oRs.Close()
            Call cMsgBoxOK("Ok", "Error Getting Main P.O. info.", "Error", False, False)
        End Try

    End Sub

End Class
