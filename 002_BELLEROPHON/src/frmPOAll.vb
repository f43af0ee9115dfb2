' Lists purchase orders filtered by a date range, P.O. number or supplier reference, with optional
' supplier and product filters, and shows the header and line details of the order the user picks.
' FormStart relies on myDad being set first, because the queries run on myDad.myConnection and the
' visible orders depend on myDad's department and clearance. Choosing a row in lviewPOList runs
' GetMainPODetails and GetItemPODetails, both keyed on the P.O. number in that row's first column.
' The two un-order buttons put a whole order or a single line back to status 'AUT' and call
' UnSetLevels, which takes each line's quantity back off the stock range levels and logs the
' change. At load, every control gets a mouse-hover handler that opens help for that control.
Imports ADODB
Imports System.Data.OleDb

Public Class frmPOAll
    ''' <summary>
    ''' Owner whose bPOAll flag is cleared when this form is disposed; the Disposed handler swallows
    ''' the error if it is Nothing.
    ''' </summary>
    Public mymum As myPurchasingMenu
    ''' <summary>
    ''' True only while lviewPOList has focus. lviewItems_ItemCheck reverts any check change made
    ''' while this is False.
    ''' </summary>
    Dim myPOListFocus As Boolean = False
    Public MainForm As Form 'To Become Main Form
    ''' <summary>
    ''' Supplies both database connections (ADODB and OleDb), the user id, the department and the
    ''' security clearance used throughout this form.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdCRed/stdCGreen/stdCBlue colour over the base
    ''' background. On Error Resume Next lets a painting failure pass without raising, and the brush
    ''' is disposed once the fill is done.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        'New Version with deeper gradient and MS style fade
        Dim blend As New Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(blend, ClientRectangle)
        blend.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs on Load, not on Activated, and applies Skin to the whole form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin(Me)

    End Sub
    ''' <summary>
    ''' Each clean-up step has its own empty Catch, so a failure clearing mymum.bPOAll (for example
    ''' when mymum is Nothing) does not stop DelUserScreen from removing the screen recorded under
    ''' this form's Tag.
    ''' </summary>
    Private Sub frmPOAll_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            mymum.bPOAll = False
        Catch Ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Entry point once myDad is set. It defaults the range to the last seven days up to now,
    ''' builds the item columns, loads the order list and the supplier list, and hides the text
    ''' editor of CBpoSearch so the user can only choose from its list.
    ''' </summary>
    Public Sub FormStart()
        dtpFrom.Value = Now.AddDays(-7)
        dtpTo.Value = Now
        'Set Column Headings on Items Listview
        POItemHeadings()
        ' Both bounds are formatted month/day/year without the time, so the upper bound is today's
        ' date as a string. The second argument is empty because PopPOList puts both filters
        ' straight after WHERE.
        PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        PopSuppliers()

        CBpoSearch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    End Sub
    ''' <summary>
    ''' Builds the 30 item columns (indexes 0 to 29). Their order must match the SubItems.Add
    ''' sequence in GetItemPODetails, and btnUnOrdItem reads the line SYSID from index 29.
    ''' Zero-width columns keep the audit fields in each row's SubItems without showing them.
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
        lviewItems.Columns.Add("Emp ID", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDBY", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDTIME", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ADDEDDATE", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDBY", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDTIME", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("LASTUPDDATE", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHBY", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHTIME", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("AUTHDATE", 0, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Status", 50, HorizontalAlignment.Left)
        lviewItems.Columns.Add("Qty Rec", 60, HorizontalAlignment.Left)
        lviewItems.Columns.Add("ID", 0, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' Rebuilds lviewPOList from one query. Each caller passes exactly one non-empty filter, either
    ''' the date range or the P.O./reference filter, with an empty string for the other, because the
    ''' two are concatenated after WHERE with no AND between them. The supplier and product text
    ''' boxes add AND clauses on top of whichever filter is passed.
    ''' </summary>
    Private Sub PopPOList(ByVal myDateFilter As String, ByVal myPONoFilter As String)
        Try
            Dim rsPOList As New ADODB.Recordset
            Dim myAuth As String = ""
            Dim myAuthID As Integer
            Dim myOrdered As Color
            Dim myOrdered2 As Color
            Dim myOrdered3 As String
            Dim bColourChange As Boolean = True
            Dim bAuth As Boolean = False
            Dim myPO As String
            Dim sSuppFilter As String = ""
            Dim sProdCodeFilter As String = ""
            Dim sSQL As String

            ' pSUPPNAME holds the supplier's SYSID, so GetID first turns the typed company name
            ' into that id. Quotes are doubled so a name containing an apostrophe stays inside the
            ' SQL string.
            If Trim(cboxSuppliers.Text) <> "" Then
                sSuppFilter = " AND s3POMAIN.pSUPPNAME=" & GetID("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & Replace(cboxSuppliers.Text, "'", "''") & "'", myDad).ToString
            End If
            ' Keeps only orders that have at least one line whose pCODE equals the entered product
            ' code.
            If Trim(txtProdCode.Text) <> "" Then
                sProdCodeFilter = " AND s3POMAIN.pPONO IN (SELECT pPONO FROM s3POLINE WHERE pCODE = '" & CheckString(txtProdCode.Text) & "') "
            End If

            ' A MATERIALS user with clearance above 5 gets the same unrestricted list as PURCHASE
            ' LEDGER or clearance 10.
            If myDad.UserDept = "MATERIALS" And myDad.SecClear > 5 Then
                bAuth = True
            End If

            ' The joins link each order's orderer (pORDEREDBY) to their staff record, their
            ' purchasing power and its authorisers. The full view accepts any authoriser with
            ' pUSERID > 0. The restricted view in the Else branch shows only orders raised by
            ' staff whom the current user authorises. DISTINCT collapses the duplicate rows that
            ' several authoriser rows would otherwise produce.
            If myDad.UserDept = "PURCHASE LEDGER" Or myDad.SecClear = 10 Or bAuth = True Then
                sSQL = "SELECT DISTINCT s3POMAIN.pPONO, s3POMAIN.pSUPPREF, s3POMAIN.pAUTH, ISNULL(s3POMAIN.pORDERED, 'N') AS ORDERED, s3POMAIN.pORDEREDBY, s3STAFF.FORENAME, s3STAFF.SURNAME, s3POMAIN.pREQDELDATE FROM s3SUPPLIERS RIGHT OUTER JOIN s3POMAIN ON s3SUPPLIERS.SYSID = s3POMAIN.pSUPPNAME RIGHT OUTER JOIN s3STAFF ON s3POMAIN.pORDEREDBY = s3STAFF.USERid RIGHT OUTER JOIN s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN s3PURCHASINGAUTH ON s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID WHERE " & myDateFilter & myPONoFilter & sSuppFilter & sProdCodeFilter & " AND s3PURCHASINGAUTH.pUSERID >0  ORDER BY pPONO DESC"
            Else
                sSQL = "SELECT DISTINCT s3POMAIN.pPONO, s3POMAIN.pSUPPREF, s3POMAIN.pAUTH, ISNULL(s3POMAIN.pORDERED, 'N') AS ORDERED, s3POMAIN.pORDEREDBY, s3STAFF.FORENAME, s3STAFF.SURNAME, s3POMAIN.pREQDELDATE FROM s3SUPPLIERS RIGHT OUTER JOIN s3POMAIN ON s3SUPPLIERS.SYSID = s3POMAIN.pSUPPNAME RIGHT OUTER JOIN s3STAFF ON s3POMAIN.pORDEREDBY = s3STAFF.USERid RIGHT OUTER JOIN s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN s3PURCHASINGAUTH ON s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID WHERE " & myDateFilter & myPONoFilter & sSuppFilter & sProdCodeFilter & " AND s3PURCHASINGAUTH.pUSERID = " & myDad.UserId.ToString & " ORDER BY pPONO DESC"
            End If


            ' A keyset cursor is used so RecordCount is known up front and can drive the
            ' fixed-count loop below.
            rsPOList.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            Dim myPOCount As Long = rsPOList.RecordCount
            Dim iCount As Integer = 0
            lviewPOList.Items.Clear()

            If myPOCount > 0 Then
                rsPOList.MoveFirst()
                For iCount = 0 To myPOCount - 1
                    myPO = rsPOList.Fields("pPONO").Value
                    ' pAUTH values Y, N and P map to a caption and an image index of 0, 1 and 2.
                    ' myAuth and myAuthID are declared outside the loop, so any other value reuses
                    ' the previous row's caption and icon. On the first row such a value gives ""
                    ' and 0.
                    If rsPOList.Fields("pAUTH").Value = "Y" Then
                        myAuth = "AUTHORISED"
                        myAuthID = 0
                    End If
                    If rsPOList.Fields("pAUTH").Value = "N" Then
                        myAuth = "NOT AUTHORISED"
                        myAuthID = 1
                    End If

                    If rsPOList.Fields("pAUTH").Value = "P" Then
                        myAuth = "PART AUTHORISED"
                        myAuthID = 2

                    End If

                    ' The query already turns a null pORDERED into 'N', so every value other than
                    ' 'Y' ends up red with "NOT ORDERED".
                    If rsPOList.Fields("ORDERED").Value Is System.DBNull.Value Then
                        myOrdered = Color.Black
                        myOrdered2 = Color.Red
                        myOrdered3 = "NOT ORDERED"
                    Else
                        If rsPOList.Fields("ORDERED").Value = "Y" Then
                            myOrdered = Color.Black
                            myOrdered2 = Color.GreenYellow
                            myOrdered3 = "ORDERED"
                        Else
                            myOrdered = Color.Black
                            myOrdered2 = Color.Red
                            myOrdered3 = "NOT ORDERED"
                        End If
                    End If

                    If Not rsPOList.Fields("pREQDELDATE").Value Is System.DBNull.Value Then
                        If Format(rsPOList.Fields("pREQDELDATE").Value, "dd/MM/yyyy") >= Format(Now, "dd/MM/yyyy") Then
                            bColourChange = True
                        Else
                            bColourChange = False
                        End If
                    End If

                    ' The row text is the P.O. number, which the detail queries and the context
                    ' menu read back from SubItems(0).
                    Dim lviewItem As New ListViewItem(myPO.ToString, myAuthID)

                    ' Must be False, otherwise the colours passed for the ordered-status sub-item
                    ' are ignored and the row style is used instead.
                    lviewItem.UseItemStyleForSubItems = False

                    lviewItem.SubItems.Add(rsPOList.Fields("pSUPPREF").Value)
                    lviewItem.SubItems.Add(myAuth)
                    lviewItem.SubItems.Add(rsPOList.Fields("FORENAME").Value + " " + rsPOList.Fields("SURNAME").Value)
                    ' Sub-items in order: supplier reference, authorisation caption, orderer's
                    ' full name, then the ordered status with black text on red or green-yellow.
                    lviewItem.SubItems.Add(myOrdered3, myOrdered, myOrdered2, lviewPOList.Font)


                    lviewPOList.Items.AddRange(New ListViewItem() {lviewItem})
                    rsPOList.MoveNext()

                Next
            End If

            ' Shows the number of orders the query returned, for example "P.O.'s (12)".
            lblListHead.Text = "P.O.'s (" & myPOCount.ToString & ")"
            rsPOList.Close()

        Catch Ex As Exception
            ' Any failure, including a bad filter, ends with this generic message. Rows added
            ' before the failure stay in the list.
            cMsgBoxOK("Ok", "Error Populating P.O. List.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' This event also fires when the selection is cleared. With no selected item the handler does
    ''' nothing, so the detail panels keep showing the last order.
    ''' </summary>
    Private Sub lviewPOList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.SelectedIndexChanged
        If lviewPOList.SelectedItems.Count > 0 Then
            Call GetMainPODetails()
            Call GetItemPODetails()
        End If
    End Sub
    ''' <summary>
    ''' Fills the header labels from a single s3POMAIN row. LEFT joins keep the order when its
    ''' supplier, customer, authoriser or orderer record is missing; the missing names come back
    ''' null, and FixNull handles the supplier and customer names. Authorisation details are shown
    ''' only when pAUTH is 'Y', and they are blanked otherwise.
    ''' </summary>
    Private Sub GetMainPODetails()
        Try
            'Get main PO Info lblSuppName()
            Dim rsPOMain As New ADODB.Recordset
            Dim SQL As String
            SQL = "SELECT POM.pPONO, POM.pTIME ,POM.pDATE, SUPP.sCOMPANYNAME AS SUPPNAME, CUST.NAME AS CUSTNAME, "
            SQL = SQL & "SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POM.pVALUEEXVAT, "
            SQL = SQL & "POM.pVAT, POM.pTOTAL ,POM.pAUTH ,SF1.FORENAME AS AFORENAME, SF1.SURNAME AS ASURNAME, "
            SQL = SQL & "POM.pAUTHBY, POM.pAUTHTIME, POM.pAUTHDATE, POM.pORDERED, POM.pORDEREDDATETIME,POM.pREQDELDATE "
            'Had to change the Relationship line to an Outer Join (*=) and add one to get the Auth by name.
            SQL = SQL & "FROM s3POMAIN POM LEFT OUTER JOIN "
            SQL = SQL & "s3SUPPLIERS SUPP ON POM.pSUPPNAME = SUPP.SYSID LEFT OUTER JOIN "
            SQL = SQL & "s3CUSTOMER CUST ON POM.pCUSTNAME = CUST.SYSID LEFT OUTER JOIN "
            SQL = SQL & "s3STAFF SF1 ON POM.pAUTHBY = SF1.USERid LEFT OUTER JOIN "
            ' The P.O. number is appended unquoted, so it is compared as a number.
            SQL = SQL & "s3STAFF SF ON POM.pORDEREDBY = SF.USERid WHERE POM.pPONO=" & lviewPOList.SelectedItems(0).SubItems(0).Text

            rsPOMain.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            lblSuppName.Text = FixNull(rsPOMain.Fields("SUPPNAME").Value)
            lblCustName.Text = FixNull(rsPOMain.Fields("CUSTNAME").Value)
            lblOrderedBy.Text = rsPOMain.Fields("FORENAME").Value + " " + rsPOMain.Fields("SURNAME").Value
            If rsPOMain.Fields("pAUTH").Value = "Y" Then
                If rsPOMain.Fields("pAUTHBY").Value Is System.DBNull.Value Then
                    lblAuthBy.Text = ""
                Else
                    lblAuthBy.Text = rsPOMain.Fields("AFORENAME").Value + " " + rsPOMain.Fields("ASURNAME").Value
                End If
                If rsPOMain.Fields("pAUTHTIME").Value Is System.DBNull.Value Then
                    lblAuthTime.Text = ""
                Else
                    lblAuthTime.Text = Format(rsPOMain.Fields("pAUTHTIME").Value, "HH:mm")
                End If
                If rsPOMain.Fields("pAUTHDATE").Value Is System.DBNull.Value Then
                    lblAuthDate.Text = ""
                Else
                    lblAuthDate.Text = rsPOMain.Fields("pAUTHDATE").Value
                End If
            Else
                lblAuthBy.Text = ""
                lblAuthTime.Text = ""
                lblAuthDate.Text = ""
            End If


            'Added to get order status from DB and toggle Order Buttons
            If rsPOMain.Fields("pORDERED").Value Is System.DBNull.Value Then
                ' Only pORDERED = 'Y' enables the two un-order buttons and shows the time and date
                ' taken from pORDEREDDATETIME. A null or any other value disables them and shows
                ' red "NOT ORDERED".
                btnUnOrder.Enabled = False
                btnUnOrdItem.Enabled = False
                lblOrderStatus.ForeColor = Color.Black
                lblOrderStatus.BackColor = Color.Red
                lblOrderStatus.Text = "NOT ORDERED"
                lblStatusTime.Text = ""
                lblStatusDate.Text = ""
            Else
                If rsPOMain.Fields("pORDERED").Value = "Y" Then
                    btnUnOrder.Enabled = True
                    btnUnOrdItem.Enabled = True
                    lblOrderStatus.ForeColor = Color.Black
                    lblOrderStatus.BackColor = Color.GreenYellow
                    lblOrderStatus.Text = "ORDERED"
                    lblStatusTime.Text = Format(rsPOMain.Fields("pORDEREDDATETIME").Value, "HH:mm")
                    lblStatusDate.Text = Format(rsPOMain.Fields("pORDEREDDATETIME").Value, "dd/MM/yyyy")
                Else
                    btnUnOrder.Enabled = False
                    btnUnOrdItem.Enabled = False
                    lblOrderStatus.ForeColor = Color.Black
                    lblOrderStatus.BackColor = Color.Red
                    lblOrderStatus.Text = "NOT ORDERED"
                    lblStatusTime.Text = ""
                    lblStatusDate.Text = ""
                End If
            End If

            If rsPOMain.Fields("pREQDELDATE").Value Is System.DBNull.Value Then
                lblReqDelDate.Text = ""
            Else
                lblReqDelDate.Text = rsPOMain.Fields("pREQDELDATE").Value
            End If


            lblOrderNo.Text = rsPOMain.Fields("pPONO").Value
            ' Time is shown as 24-hour HH:mm.
            lblTime.Text = Format(rsPOMain.Fields("pTIME").Value, "HH:mm")
            lblDate.Text = rsPOMain.Fields("pDATE").Value
            ' Money is shown with thousands grouping and two decimals, for example 1234.5 becomes
            ' "1,234.50".
            lblTotalExVAT.Text = Format(rsPOMain.Fields("pVALUEEXVAT").Value, "######,##0.00")
            lblVAT.Text = Format(rsPOMain.Fields("pVAT").Value, "######,##0.00")
            lblTotal.Text = Format(rsPOMain.Fields("pTOTAL").Value, "######,##0.00")
            rsPOMain.Close()
        Catch Ex As Exception
            cMsgBoxOK("Ok", "Error Getting Main P.O. info", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds lviewItems for the selected order and derives one overall status from the pSTATUS
    ''' of its lines. The result sets both the caption and the colour of lblPOMainHeading.
    ''' </summary>
    Private Sub GetItemPODetails()
        Try
            Dim rsPOLines As New ADODB.Recordset
            Dim SQL As String
            Dim bAllAuth As Boolean
            Dim bAllOrd As Boolean
            Dim bAllRec As Boolean
            Dim bAnyRec As Boolean
            Dim bAllReq As Boolean
            Dim bAllPart As Boolean
            Dim myAuth As String
            Dim ColourToUse As Color = Color.White
            Dim lviewItem As ListViewItem
            SQL = "SELECT POL.SYSID, POL.pCODE, POL.pQTY, POL.pDESC, POL.pOURCODE, POL.pNEWORREP, POL.pINTOREXT, "
            SQL = SQL & "POL.pVATABLE, POL.pECUSTNAME, POL.pECUSTREF,POL.pEJOBNO, POL.pIEMPNAME, "
            SQL = SQL & "SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POL.pIDEPT, POL.pIREF, "
            SQL = SQL & "POL.pVALUE, POL.pVAT, POL.pTOTAL, POL.pAUTH, POL.pADDEDBY, POL.pADDEDTIME, "
            SQL = SQL & "POL.pADDEDDATE, POL.pLASTUPDBY, POL.pLASTUPDTIME, POL.pLASTUPDDATE, "
            SQL = SQL & "POL.pAUTHBY, POL.pAUTHTIME, POL.pAUTHDATE, POL.pSTATUS, POL.pQTYREC "
            SQL = SQL & "FROM s3POLINE POL LEFT OUTER JOIN "

            ' The LEFT join keeps lines whose employee id no longer matches a staff record.
            SQL = SQL & "s3STAFF SF ON POL.pIEMPNAME = SF.SYSID WHERE POL.pPONO=" & lviewPOList.SelectedItems(0).SubItems(0).Text

            'Alow for deleted staff names.....
            rsPOLines.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' ListView.Clear removes the columns as well as the items, so POItemHeadings must run
            ' again before any rows are added.
            lviewItems.Clear()
            POItemHeadings()
            ' Starts True only when the order has at least one line. Any line whose status is not
            ' REC then clears it, so an order with no lines never counts as fully received.
            bAllRec = rsPOLines.RecordCount > 0
            ' The keyset recordset opens positioned on its first record, so the loop starts
            ' without MoveFirst and walks RecordCount rows.
            For i As Integer = 0 To rsPOLines.RecordCount - 1

                myAuth = rsPOLines.Fields("pAUTH").Value
                ' Column 0 ("Authorised") holds the raw pAUTH value. The same value decides the
                ' check box further down.
                lviewItem = New ListViewItem(myAuth)

                lviewItem.SubItems.Add(rsPOLines.Fields("pCODE").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pQTY").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pDESC").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pNEWORREP").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pINTOREXT").Value)
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pVALUE").Value, "######,##0.00"))
                lviewItem.SubItems.Add(rsPOLines.Fields("pVATABLE").Value)
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pVAT").Value, "######,##0.00"))
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pTOTAL").Value, "######,##0.00"))
                lviewItem.SubItems.Add(rsPOLines.Fields("pOURCODE").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("FORENAME").Value + " " + rsPOLines.Fields("SURNAME").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pIDEPT").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pIREF").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pECUSTNAME").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pECUSTREF").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pEJOBNO").Value)
                ' The raw employee id goes into the hidden "Emp ID" column, next to the name shown
                ' earlier.
                lviewItem.SubItems.Add(rsPOLines.Fields("pIEMPNAME").Value)
                lviewItem.SubItems.Add(rsPOLines.Fields("pADDEDBY").Value)
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pADDEDTIME").Value, "HH:mm"))
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pADDEDDATE").Value, "dd/MM/yyyy"))
                lviewItem.SubItems.Add(rsPOLines.Fields("pLASTUPDBY").Value)
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pLASTUPDTIME").Value, "HH:mm"))
                lviewItem.SubItems.Add(Format(rsPOLines.Fields("pLASTUPDDATE").Value, "dd/MM/yyyy"))

                ' Null authorisation fields become empty strings so every row keeps the same
                ' number of sub-items and SYSID stays at index 29.
                If rsPOLines.Fields("pAUTHBY").Value Is System.DBNull.Value Then
                    lviewItem.SubItems.Add("")
                Else
                    lviewItem.SubItems.Add(rsPOLines.Fields("pAUTHBY").Value)
                End If

                If rsPOLines.Fields("pAUTHTIME").Value Is System.DBNull.Value Then
                    lviewItem.SubItems.Add("")
                Else
                    lviewItem.SubItems.Add(Format(rsPOLines.Fields("pAUTHTIME").Value, "HH:mm"))
                End If

                If rsPOLines.Fields("pAUTHDATE").Value Is System.DBNull.Value Then
                    lviewItem.SubItems.Add("")
                Else
                    lviewItem.SubItems.Add(Format(rsPOLines.Fields("pAUTHDATE").Value, "dd/MM/yyyy"))
                End If
                lviewItem.SubItems.Add(rsPOLines.Fields("pSTATUS").Value)
                'pSTATUS.. New field added to keep Item Status Automatically.....
                If rsPOLines.Fields("pSTATUS").Value = "REQ" Then
                    ' Despite their names, bAllReq, bAllAuth, bAllOrd and bAllPart become True as
                    ' soon as any one line has REQ, AUT, ORD or PGR. Only bAllRec needs every line
                    ' to be REC.
                    bAllReq = True
                End If
                If rsPOLines.Fields("pSTATUS").Value = "AUT" Then
                    bAllAuth = True
                End If
                If rsPOLines.Fields("pSTATUS").Value = "ORD" Then
                    bAllOrd = True
                End If
                If rsPOLines.Fields("pSTATUS").Value = "REC" Then
                    bAnyRec = True
                Else
                    bAllRec = False
                End If
                If rsPOLines.Fields("pSTATUS").Value = "PGR" Then
                    bAllPart = True
                End If
                lviewItem.SubItems.Add(FixNullInt(rsPOLines.Fields("pQTYREC").Value))
                ' The line SYSID fills the hidden ID column at index 29, which btnUnOrdItem reads.
                lviewItem.SubItems.Add(rsPOLines.Fields("SYSID").Value)
                lviewItems.Items.AddRange(New ListViewItem() {lviewItem})
                ' Setting Checked raises ItemCheck. The change is kept only while myPOListFocus is
                ' True, which holds when this runs from a click in lviewPOList.
                If myAuth = "Y" Then
                    ' Index i matches the item just added, because the list was cleared and
                    ' exactly one item is added per pass.
                    lviewItems.Items(i).Checked = True
                Else
                    lviewItems.Items(i).Checked = False
                End If
                rsPOLines.MoveNext()
            Next
            ' A mix of received and unreceived lines counts as part received. For example, lines
            ' REC and ORD give bAnyRec True and bAllRec False.
            If bAnyRec = True And bAllRec = False Then
                bAllPart = True
            End If
            ' Each later check overrides the earlier ones, so precedence runs part received, then
            ' all received, then on order, then authorised, then required. For example, lines REQ
            ' and ORD end Yellow "On Order". If no flag is set, the colour resets to white but the
            ' caption keeps its previous text.
            If bAllReq = True Then
                ColourToUse = Color.Red
                lblPOMainHeading.Text = "P.O. Main Details (Required)"
            End If

            If bAllAuth = True Then
                ColourToUse = Color.Orange
                lblPOMainHeading.Text = "P.O. Main Details (Authorised/Part Authorised)"
            End If

            If bAllOrd = True Then
                ColourToUse = Color.Yellow
                lblPOMainHeading.Text = "P.O. Main Details (On Order)"
            End If

            If bAllRec = True Then
                ColourToUse = Color.Green
                lblPOMainHeading.Text = "P.O. Main Details (Goods Received)"
            End If

            If bAllPart = True Then
                ColourToUse = Color.GreenYellow
                lblPOMainHeading.Text = "P.O. Main Details (Part Goods Received)"
            End If

            lblPOMainHeading.BackColor = ColourToUse

            rsPOLines.Close()
        Catch Ex As Exception
            cMsgBoxOK("Ok", "Error Getting P.O. Item info", "Error", False, False)

        End Try
    End Sub
    ''' <summary>
    ''' Undoes any check-box change made while lviewPOList lacks focus. Clicking a box in lviewItems
    ''' moves focus there, so users cannot change the ticks, which always mirror pAUTH.
    ''' </summary>
    Private Sub lviewItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewItems.ItemCheck
        If myPOListFocus = False Then
            e.NewValue = e.CurrentValue
        End If
    End Sub
    Private Sub lviewPOList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewPOList.GotFocus
        myPOListFocus = True
    End Sub
    Private Sub lviewPOList_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewPOList.LostFocus
        myPOListFocus = False
    End Sub
    ''' <summary>
    ''' Reloads using the date range, replacing any list produced by a P.O. or reference search.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
    End Sub
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Enter Then
            PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub
    ''' <summary>
    ''' Keeps From no later than To by moving To forward. dtpTo_ValueChanged does the reverse, and
    ''' neither handler reloads the list.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub
    ''' <summary>
    ''' Enter with non-empty text searches across all dates, because the date filter is passed
    ''' empty. The supplier and product filters still apply. If CBpoSearch shows neither "P.O." nor
    ''' "S.O.", nothing happens.
    ''' </summary>
    Private Sub txtFindPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPO.KeyDown
        If txtFindPO.Text <> "" Then

            'Added ability to search on the S.O. No as well.
            If e.KeyValue = Keys.Enter Then
                If CBpoSearch.Text = "P.O." Then
                    ' Val turns non-numeric text into 0, so such input looks for P.O. number 0.
                    PopPOList("", " pPONO=" & Val(txtFindPO.Text).ToString)
                ElseIf CBpoSearch.Text = "S.O." Then
                    ' Matches supplier references that start with the typed text, with apostrophes
                    ' doubled.
                    PopPOList("", " pSUPPREF LIKE '" & Replace(txtFindPO.Text, "'", "''") & "%' ")
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reverses the ordering of the whole displayed order (lblOrderNo). This is refused once any
    ''' quantity has been received against any of its lines.
    ''' </summary>
    Private Sub btnUnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnOrder.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim sSQL As String = ""
        Dim rsQtyRec As New ADODB.Recordset
        'Check to see if there is still something in the Store
        Dim bStockField As Boolean = False
        ' ISNULL(SUM(...), 0) gives 0 for an order with no lines or no received quantities, which
        ' counts as nothing in stock.
        sSQL = "SELECT ISNULL(SUM(pQTYREC), 0) AS QTYREC FROM s3POLINE WHERE pPONO=" & lblOrderNo.Text
        rsQtyRec.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsQtyRec.Fields("QTYREC").Value > 0 Then
            bStockField = True
        End If
        rsQtyRec.Close()
        If bStockField = False Then

            ' A return of 1 from cMsgBox is treated as the "Yes" button.
            If cMsgBox("Yes", "No", "Mark this P.O. as Un-Ordered?", "Please Confirm", False, False) = 1 Then

                Cursor.Current = Cursors.WaitCursor
                Try
                    Dim myComm As New OleDbCommand
                    Dim SQL As String
                    ' Clears the ordered flag and timestamp on the header and puts the header back
                    ' to status 'AUT', stamped with the current date and time as month/day/year
                    ' HH:mm.
                    SQL = "UPDATE s3POMAIN SET pORDERED=NULL,"
                    SQL = SQL & "pORDEREDDATETIME=NULL,"
                    SQL = SQL & "pSTATUS='AUT',"
                    SQL = SQL & "pSTATUSDATE='" & Format(Now(), "MM/dd/yyyy HH:mm") & "'"
                    SQL = SQL & " WHERE pPONO='" & lblOrderNo.Text & "'"
                    myComm.CommandText = SQL
                    myComm.Connection = myDad.myOleConnection
                    myComm.ExecuteScalar()

                    Try
                        ' This must run before the lines are reset below. Its filter skips lines
                        ' already at 'AUT', so only lines that had moved past authorisation have
                        ' their stock levels reversed; running it after the line update would find
                        ' nothing. An error here is reported, but the line update still goes
                        ' ahead.
                        UnSetLevels(lblOrderNo.Text, "pPONO=" & lblOrderNo.Text & " AND ISNULL(pSTATUS,'')<>'AUT'")
                    Catch Ex As Exception
                        cMsgBoxOK("Ok", "There was an Error trying to Un-set the Levels.", "Error", False, False)
                    End Try

                    ' Every line of the order goes back to 'AUT', whatever status it had.
                    SQL = "UPDATE s3POLINE SET pSTATUS='AUT',"
                    SQL = SQL & "pSTATUSDATE='" & Format(Now(), "MM/dd/yyyy HH:mm") & "'"
                    SQL = SQL & " WHERE pPONO='" & lblOrderNo.Text & "'"
                    myComm.CommandText = SQL
                    myComm.Connection = myDad.myOleConnection
                    myComm.ExecuteScalar()

                    lblOrderStatus.ForeColor = Color.Black
                    lblOrderStatus.BackColor = Color.Red
                    lblOrderStatus.Text = "NOT ORDERED"
                    lblStatusTime.Text = ""
                    lblStatusDate.Text = ""

                    btnUnOrder.Enabled = False
                    ' Reloads the list from the date range so the row's ordered column is
                    ' refreshed.
                    btnRefresh.PerformClick()

                    cMsgBoxOK("Ok", "The P.O.'s Ordered Status was Changed.", "Success", False, False)

                Catch Ex As Exception
                    cMsgBoxOK("Ok", "There was an Error trying to change the status.", "Error", False, False)

                End Try
            End If
        Else
            cMsgBoxOK("Ok", "You cannot Un-Order this P.O. as Some/All items have been received.", "Items Received", False, False)
        End If
        ' Restores the cursor on every path, including refusal and the "No" answer.
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' For each s3POLINE row matching mySQL, finds its costing row via pSTOCKCRANGECOSTID, reads
    ''' the current levels of that stock/range, and subtracts the line quantity from sONORDER. It
    ''' also subtracts it from sALLOCATED when IsStockItem returns False. Each processed line is
    ''' logged through logTransaction with old and new values. Exceptions are not caught here, so
    ''' callers wrap the call, and the Finally block closes whatever recordsets are still open.
    ''' </summary>
    Private Sub UnSetLevels(ByVal myPONO As String, ByVal mySQL As String)
        Dim SQL As String = ""
        Dim sRemove As String = ""
        Dim rsPOLine As New ADODB.Recordset
        Dim rsCosting As New ADODB.Recordset
        Dim myExtraComm As New OleDbCommand
        Dim myExtraComm2 As New OleDbCommand
        myExtraComm2.Connection = myDad.myOleConnection
        ' Looks up the transaction type id used when logging these adjustments.
        myExtraComm2.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'PURCHASE ORDERS'"
        Dim lTransID As Long = myExtraComm2.ExecuteScalar

        Dim iOnHandOld As Long
        Dim iOnHandNew As Long
        Dim iAllocatedOld As Long
        Dim iAllocatedNew As Long
        Dim iOnOrderOld As Long
        Dim iOnOrderNew As Long
        Dim lQtyUnAllocatedOld As Long
        Dim lQtyUnAllocatedNew As Long

        Dim rsImportExport As New ADODB.Recordset

        'We want to get the Product Code then check to see if the item is In the P.O. 1st, then work out the import/exports and adjust accordingly.
        rsImportExport.ActiveConnection = myDad.myConnection

        Try
        SQL = "SELECT * FROM s3POLINE WHERE " & mySQL
        rsPOLine.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsPOLine.RecordCount > 0 Then
            rsPOLine.MoveFirst()
            Dim lQTY As Long
            Do While rsPOLine.EOF = False
                ' A null cost id is looked up as SYSID=0.
                SQL = "SELECT TOP 1 * FROM s3STOCKRANGECOSTING WHERE SYSID=" & FixNullInt(rsPOLine.Fields("pSTOCKCRANGECOSTID").Value).ToString
                rsCosting.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                ' Lines without a costing row are skipped entirely: no level update and no log
                ' entry.
                If rsCosting.EOF = False Then

                rsImportExport.Open("SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & rsCosting.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & rsCosting.Fields("sRANGEID").Value.ToString, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                If rsImportExport.EOF = False Then
                    rsImportExport.MoveFirst()
                    'get values for on hands
                    iOnHandOld = FixNullInt(rsImportExport.Fields("SCURRENT").Value)
                    iOnHandNew = iOnHandOld

                    'get values for allocated
                    iAllocatedOld = FixNullInt(rsImportExport.Fields("SALLOCATED").Value)
                    iAllocatedNew = iAllocatedOld

                    'get values for ON Order
                    iOnOrderOld = FixNullInt(rsImportExport.Fields("SONORDER").Value)
                    iOnOrderNew = iOnOrderOld

                    'Get the Qty we want
                    lQTY = FixNullInt(rsPOLine.Fields("pQTY").Value)

                    'Get the lQtyUnAllocated
                    lQtyUnAllocatedOld = FixNullInt(rsImportExport.Fields("SUNALLOCATED").Value)
                    lQtyUnAllocatedNew = lQtyUnAllocatedOld

                Else
                    ' With no levels row, all old and new values are logged as zero. The UPDATEs
                    ' below still run but match no row.
                    iOnHandOld = 0
                    iOnHandNew = 0
                    iAllocatedOld = 0
                    iAllocatedNew = 0
                    iOnOrderOld = 0
                    iOnOrderNew = 0
                    lQtyUnAllocatedOld = 0
                    lQtyUnAllocatedNew = 0
                    lQTY = FixNullInt(rsPOLine.Fields("pQTY").Value)
                End If
                rsImportExport.Close()

                If rsCosting.RecordCount > 0 Then
                    'make sure we take away from the correct column

                    If IsStockItem(rsCosting.Fields("sSTOCKID").Value.ToString, rsCosting.Fields("sRANGEID").Value.ToString, myDad) = False Then
                        ' Non-stock items also carry the quantity in sALLOCATED, so it is reduced
                        ' there too, and the logged new value is worked out from the value read
                        ' earlier rather than re-read.
                        sRemove = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED- " & rsPOLine.Fields("pQTY").Value.ToString & " WHERE sSTOCKID=" & rsCosting.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & rsCosting.Fields("sRANGEID").Value.ToString
                        myExtraComm.CommandText = sRemove
                        myExtraComm.Connection = myDad.myOleConnection
                        myExtraComm.ExecuteScalar()
                        'Set the New Qty to ColRecExLine - the Qty that we are wanting to change.
                        iAllocatedNew = iAllocatedOld - rsPOLine.Fields("pQTY").Value
                    End If

                    sRemove = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER- " & rsPOLine.Fields("pQTY").Value.ToString & " WHERE sSTOCKID=" & rsCosting.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & rsCosting.Fields("sRANGEID").Value.ToString
                    myExtraComm.CommandText = sRemove
                    myExtraComm.Connection = myDad.myOleConnection
                    myExtraComm.ExecuteScalar()
                    ' Worked example: sONORDER 10 and pQTY 4 log on-order 10 to 6. On-hand and
                    ' unallocated are logged unchanged.
                    iOnOrderNew = iOnOrderOld - rsPOLine.Fields("pQTY").Value
                End If

                logTransaction(rsCosting.Fields("sSTOCKID").Value, rsCosting.Fields("sRANGEID").Value, lTransID, myDad, myPONO, iOnHandOld, iOnHandNew, iAllocatedOld, iAllocatedNew, iOnOrderOld, iOnOrderNew, lQtyUnAllocatedOld, lQtyUnAllocatedNew, lQTY, "")

                End If
                ' Closed on every pass so the same recordset object can be reopened for the next
                ' line.
                rsCosting.Close()

                rsPOLine.MoveNext()
            Loop

        End If
        Finally
            ' Runs on success and on error alike, closing only the recordsets that are still open.
            If rsImportExport.State <> ObjectStateEnum.adStateClosed Then rsImportExport.Close()
            If rsCosting.State <> ObjectStateEnum.adStateClosed Then rsCosting.Close()
            If rsPOLine.State <> ObjectStateEnum.adStateClosed Then rsPOLine.Close()
        End Try

    End Sub
    Private Sub txtFindPO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindPO.TextChanged


    End Sub
    ''' <summary>
    ''' Lists the distinct sales orders whose detail rows reference the selected P.O., sorted by
    ''' sACTDATE and one per line as "order id - date". Nothing is shown when there are none.
    ''' Opening the menu with no P.O. selected disables this item, so SelectedItems(0) is present
    ''' here.
    ''' </summary>
    Private Sub ViewOrdersAgainstPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewOrdersAgainstPOToolStripMenuItem.Click
        Try
            Dim rsOrdList As New ADODB.Recordset
            Dim SQL As String = ""
            Dim myOrdNos As String = ""

            SQL = "SELECT DISTINCT s3ORDERDETAIL.sORDERID, s3ORDERINFO.sACTDATE "
            SQL = SQL & "FROM s3ORDERDETAIL LEFT OUTER JOIN "
            SQL = SQL & "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID "
            SQL = SQL & "WHERE (s3ORDERDETAIL.sPONO = " & lviewPOList.SelectedItems(0).SubItems(0).Text & ") "
            SQL = SQL & "ORDER BY s3ORDERINFO.sACTDATE"

            rsOrdList.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rsOrdList.RecordCount > 0 Then
                rsOrdList.MoveFirst()
                Do While rsOrdList.EOF = False
                    myOrdNos = myOrdNos + rsOrdList.Fields("sORDERID").Value.ToString + " - " + rsOrdList.Fields("sACTDATE").Value + vbCrLf
                    rsOrdList.MoveNext()
                Loop
                cMsgBoxBig("Ok", "Cancel", myOrdNos, "Orders with Delivery Dates for P.O." & lviewPOList.SelectedItems(0).SubItems(0).Text)
            End If
            rsOrdList.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error trying to retrieve the List.", "Error", False, False)

        End Try
    End Sub
    ''' <summary>
    ''' Builds the menu caption from the selected P.O. number each time the menu opens, and disables
    ''' the item when no row is selected.
    ''' </summary>
    Private Sub cmsPOs_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsPOs.Opening
        If lviewPOList.SelectedItems.Count < 1 Then
            ViewOrdersAgainstPOToolStripMenuItem.Text = "No P.O. Selected"
            ViewOrdersAgainstPOToolStripMenuItem.Enabled = False
        Else
            ViewOrdersAgainstPOToolStripMenuItem.Text = "View Orders Against P.O. " & lviewPOList.SelectedItems(0).SubItems(0).Text
            ViewOrdersAgainstPOToolStripMenuItem.Enabled = True
        End If
    End Sub
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cboxSuppliers_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSuppliers.DropDown

    End Sub
    ''' <summary>
    ''' Loads every supplier company name in alphabetical order into cboxSuppliers. There is no
    ''' error handling here, so a failed query raises into FormStart.
    ''' </summary>
    Private Sub PopSuppliers()
        Dim mySQL As String = ""
        Dim mySupp As New ADODB.Recordset
        mySQL = "SELECT sCOMPANYNAME FROM s3SUPPLIERS ORDER BY sCOMPANYNAME"

        mySupp.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        cboxSuppliers.Items.Clear()
        If mySupp.RecordCount > 0 Then
            mySupp.MoveFirst()
            Do While mySupp.EOF = False
                cboxSuppliers.Items.Add(mySupp.Fields("sCOMPANYNAME").Value)
                mySupp.MoveNext()
            Loop
        End If
        mySupp.Close()
    End Sub
    Private Sub cboxSuppliers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSuppliers.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Choosing "S.O." pre-fills "SO" so that pressing Enter searches references starting with it;
    ''' choosing "P.O." empties the box.
    ''' </summary>
    Private Sub CBpoSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBpoSearch.SelectedIndexChanged

        If CBpoSearch.Text = "S.O." Then
            txtFindPO.Text = "SO"
        ElseIf CBpoSearch.Text = "P.O." Then
            txtFindPO.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Reverses ordering for the single selected line. Here bOK = True means the action is blocked,
    ''' with sError holding the reason shown at the end. The line is refused when nothing is
    ''' selected, when it has a received quantity above zero, or when its pSTATUS is outside the
    ''' allowed list.
    ''' </summary>
    Private Sub btnUnOrdItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnOrdItem.Click

        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If

        'ADVICE..The line item you are trying to un-order still has the goods on it and so this action isnt permitted
        'Unordereing the whole order will reverse this line- function already covered in above object (btnUnOrder)
        Dim bOK As Boolean = False
        Dim bErr As Boolean = False
        Dim sError As String = ""
        Dim sSysID As String = ""

        If lviewItems.SelectedItems.Count = 0 Then
            bOK = True
            sError = "There is no item selected."
        End If

        If bOK = False Then
            ' Column 29 is the hidden ID column holding the s3POLINE SYSID.
            sSysID = lviewItems.SelectedItems(0).SubItems(29).Text
            'Check to see if there is still something in the Store
            If GetID("pQTYREC", "s3POLINE", "SYSID=" & sSysID, myDad) > 0 Then
                ' Any received quantity blocks the line, so REC and similar statuses in the list
                ' below only pass when pQTYREC is not above zero.
                bOK = True
                sError = "Cannot Un-Order this item has it has been Received/Part Received."
            End If
        End If

        If bOK = False Then
            Select Case GetText("pSTATUS", "s3POLINE", "SYSID=" & sSysID, myDad)
                Case "ORD", "MIS", "DMG", "REF", "RECUN", "REC"
                    'Allowed to proceed

                Case Else
                    bOK = True
                    sError = "You cannot Un-Order this item as it is not in the correct status to allow it."

            End Select
        End If

        If bOK = False Then
            If cMsgBox("Yes", "No", "Un-Order the Selected Item?", "Please Confirm", False, False) = 1 Then
                Dim sSQL As String = ""
                Dim myComm As New OleDbCommand

                ' Only this line's status is reset here; the header's ordered flag is left as it
                ' is.
                sSQL = "UPDATE s3POLINE SET pSTATUS='AUT',"
                sSQL = sSQL & "pSTATUSDATE='" & Format(Now(), "MM/dd/yyyy HH:mm") & "'"
                sSQL = sSQL & " WHERE SYSID='" & sSysID & "'"
                myComm.CommandText = sSQL
                myComm.Connection = myDad.myOleConnection

                Try
                    myComm.ExecuteScalar()
                    cMsgBoxOK("Ok", "Item Un-Ordered.", "Success", False, False)
                Catch ex As Exception
                    bErr = True
                    cMsgBoxOK("Ok", "There was an Error Un-Ordering the Item.", "Error", False, False)

                End Try

                ' Levels are reversed only after the status update succeeded. The filter has no
                ' status condition, so the line just set to 'AUT' is still included.
                If bErr = False Then
                    Try
                        UnSetLevels(lblOrderNo.Text, "SYSID=" & sSysID)
                    Catch Ex As Exception
                        cMsgBoxOK("Ok", "There was an Error trying to Un-set the Levels for the Item.", "Error", False, False)
                    End Try

                End If

            End If

        Else
            cMsgBoxOK("Ok", sError, "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Uses the hovered control's Text as the help topic. It falls back to "Help" when reading Text
    ''' fails or the text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim content As String
        Try

            content = sender.text

        Catch ex As Exception
            content = "Help"

        End Try

        If content = "" Then
            content = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, myDad, content, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, attaching DoHelp to MouseHover on every nested control,
    ''' children before their parent.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim tObj As Control
        For Each tObj In ParentCont.Controls
            ' If Control has child controls, process that Control Collection by recursion
            If tObj.Controls.Count > 0 Then
                ItterateControls(tObj)

            End If

            Try
                AddHandler tObj.MouseHover, AddressOf DoHelp

            Catch ex As Exception

            End Try


        Next

    End Sub

    ''' <summary>
    ''' A second Load handler alongside frmBlank_Activated, so both Skin and the help hooks are
    ''' applied on load.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub
End Class
