' Validates a stock item against a chosen range and carcass colour, drives the orders grid's
' right-click menu and the guards on the order detail tabs, and searches for promotional codes and
' attaches them to the current order. The promo code flow starts when the search button fills
' GridPromoCodes through PopPromoCodes. btnAddPromoCode_Click then checks the focused row, applies
' the code by its sPROMOTYPE, inserts an agORDERPROMOCODES row and refreshes GridOrdPromo through
' PopOrderPromoCodes. The methods share form state: the myDad connections, iOrdNo for the open
' order, and the bFormStart and bOrdServLoad flags.
Imports System.ComponentModel
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer


Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns "OK", or "&lt;code&gt; : &lt;reason&gt;" when the item fails a check. The caller can
    ''' show that string or test it against "OK". Up to four lookups run in turn, each with a looser
    ''' range/colour filter, and the first that returns rows decides the result. bShowMsg only
    ''' silences the normal warning boxes; the Catch block shows its message either way.
    ''' </summary>
    Private Function CheckRangeCarc(ByVal myItemCode As String, ByVal myRange As String, ByVal myCarcass As String, Optional ByVal bShowMsg As Boolean = True) As String
        Dim bExit As Boolean = False

        CheckRangeCarc = "OK"
        ' The flag is cleared at the start of every call, before any lookup, so it ends up False
        ' even when the check fails or throws.
        CodeTextChanged = False

        If bExit = False Then
            Dim myRSet As New ADODB.Recordset
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim mySQL As String
                Dim myWhere As String

                ' CLng both checks and normalises the three IDs, so " 0042" becomes "42".
                ' Non-numeric text throws into the Catch. Values already converted keep their new
                ' form there, so an item "12" with range "x" reports "12 : Error Checking Code
                ' Exists".
                myItemCode = CLng(myItemCode).ToString
                myRange = CLng(myRange).ToString
                myCarcass = CLng(myCarcass).ToString

                ' The WHERE tests s3RANGES and s3COLOURS columns. Any row where those outer joins
                ' found no match has NULLs there and drops out, so only a real range and colour
                ' pairing counts.
                myWhere = "(s3RANGES.SYSID = " & myRange & ") AND "
                myWhere = myWhere & "(s3COLOURS.SYSID = " & myCarcass & ")"

                mySQL = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                mySQL = mySQL & "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                mySQL = mySQL & "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                mySQL = mySQL & "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME,s3STOCKDESCRIPTION.sSOLDBY "
                mySQL = mySQL & "FROM s3COLOURS RIGHT OUTER JOIN "
                mySQL = mySQL & "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                mySQL = mySQL & "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                mySQL = mySQL & "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                mySQL = mySQL & "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                mySQL = mySQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                mySQL = mySQL & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                mySQL = mySQL & "WHERE (s3STOCKDESCRIPTION.sSTOCKID =" & myItemCode & ") AND "

                ' A keyset cursor gives a usable RecordCount, which every branch below relies on
                ' to decide whether a lookup matched.
                myRSet.Open(mySQL & myWhere & " ORDER BY s3STOCKDESCRIPTION.sSTOCKID", myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                ' Fallback order: both range and colour 'NOT REQUIRED', then range 'NOT REQUIRED'
                ' with the requested colour, then the requested range with colour 'NOT REQUIRED'.
                ' Example: an item held only under the 'NOT REQUIRED' range in colour 7 fails the
                ' exact query and the first fallback, then matches the second.
                If myRSet.RecordCount = 0 Then
                    myRSet.Close()
                    myWhere = "(s3RANGES.SYSID = (SELECT SYSID from s3RANGES where rRANGENAME='NOT REQUIRED') AND "
                    myWhere = myWhere & "s3COLOURS.SYSID = (SELECT SYSID from s3COLOURS WHERE cNAME='NOT REQUIRED'))"
                    ' The fallback queries have no ORDER BY, so if several rows match, which one
                    ' is checked below is up to the database.
                    myRSet.Open(mySQL & myWhere, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If myRSet.RecordCount = 0 Then
                        myRSet.Close()
                        myWhere = "(s3RANGES.SYSID = (SELECT SYSID from s3RANGES where rRANGENAME='NOT REQUIRED') AND "
                        myWhere = myWhere & "s3COLOURS.SYSID = " & myCarcass & ")"
                        myRSet.Open(mySQL & myWhere, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                        If myRSet.RecordCount = 0 Then
                            myRSet.Close()
                            myWhere = "(s3RANGES.SYSID = " & myRange & " AND "
                            myWhere = myWhere & "s3COLOURS.SYSID = (SELECT SYSID from s3COLOURS WHERE cNAME='NOT REQUIRED'))"
                            myRSet.Open(mySQL & myWhere, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        End If
                    End If
                End If

                ' Only the current (first) row of whichever lookup matched is checked. sPUBLISH is
                ' compared with the string "True" and rAVAILABLE with False. A published item in
                ' an available range leaves the result at "OK".
                If myRSet.RecordCount > 0 Then
                    If myRSet.Fields("sPUBLISH").Value = "True" Then
                        If myRSet.Fields("rAVAILABLE").Value = False Then
                            ' This Range is not available
                            If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Range but the Range itself has been Disabled. Check with the relevant person to see if they can make it available for you.", "Range Availability Error", False, False)
                            CheckRangeCarc = myRSet.Fields("CODE").Value.ToString & " : Range not available"
                        End If
                    Else
                        'This Code is not Published
                        If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "This Code has been flagged as being NOT PUBLISHED at this time. Choose another Code or contact the relevant person to see if they can make it PUBLISHED for you.", "Code Error", False, False)
                        CheckRangeCarc = myRSet.Fields("CODE").Value.ToString & " : Product not published"
                    End If
                Else
                    ' Here we are looking to see if the Product exists in any Range or Carcass
                    myRSet.Close()

                    ' Runs when all four lookups came back empty. This query repeats the requested
                    ' item, range and colour filter, drops sSOLDBY and sorts by sOURCODE; any row
                    ' here turns the result back to "OK".
                    mySQL = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                    mySQL = mySQL & "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                    mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                    mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                    mySQL = mySQL & "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                    mySQL = mySQL & "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME "
                    mySQL = mySQL & "FROM s3COLOURS RIGHT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                    mySQL = mySQL & "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                    mySQL = mySQL & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                    mySQL = mySQL & "WHERE (s3STOCKDESCRIPTION.sSTOCKID =" & myItemCode & ") AND "
                    mySQL = mySQL & "(s3RANGES.SYSID = " & myRange & ") AND "
                    mySQL = mySQL & "(s3COLOURS.SYSID = " & myCarcass & ") ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                    myRSet.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If myRSet.RecordCount > 0 Then
                        CheckRangeCarc = "OK"
                    Else
                        ' No Matches were found for this Item in the Selected Range or Carcass
                        Dim myCode As String = GetText("s3STOCKDESCRIPTION", "sOURCODE", "sSTOCKID=" & myItemCode)
                        ' Only this failure branch disables the add button. The unpublished and
                        ' unavailable-range results leave it as it was.
                        btnAddItem.Enabled = False
                        If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "No Matches were Found for a '" & myCode & "' in the Range/Colour you are choosing.", "Not Found", False, False)
                        CheckRangeCarc = myCode & " : Range/Colour Combination Error"
                    End If
                End If

                myRSet.Close()

                Cursor.Current = Cursors.Default

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Checking Code Exists.", "Error", False, False)
                ' The recordset may have failed to open, or may already be closed, so it is only
                ' closed when still open.
                If myRSet.State = ADODB.ObjectStateEnum.adStateOpen Then myRSet.Close()
                Cursor.Current = Cursors.Default
                CheckRangeCarc = myItemCode & " : Error Checking Code Exists"
            End Try
        End If
    End Function

    Private Sub txtLinkOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLinkOrder.KeyPress
        ' Lets only digits (Char.IsNumber) and backspace (character code 8) through. Setting
        ' Handled drops every other key before it reaches the box.
        If Not Char.IsNumber(e.KeyChar) Then
            If Not (Asc(e.KeyChar.ToString) = 8) Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub dgOrders_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgOrders.MouseClick
        ' A negative handle means no data row has focus. Without this check the menu could open
        ' and BeforePopup would read cell values from a row that does not exist.
        If dgViewOrders.FocusedRowHandle >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The menu is placed at the screen position of the cursor, not at the
                ' grid-relative e.Location.
                Dim myPoint As Point = New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenuOrders.ShowPopup(BarManager1, myPoint)
            End If
        End If
    End Sub
    Private Sub PopupMenuOrders_BeforePopup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenuOrders.BeforePopup
        ' Captions are rebuilt from the focused row just before each showing, so they always name
        ' the order and customer that was right-clicked.
        bbiCopyOrder1.Caption = "Copy Order SO" & dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No").ToString & "..."
        bbiPrintFOrd1.Caption = "Print Factory Order for SO" & dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No").ToString
        bbiViewOrders1.Caption = "View Orders for '" + dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Customer") + "' using Filters on the Left"
    End Sub

    Private Sub xtcOrderDetails_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles xtcOrderDetails.SelectedPageChanging
        ' While the form is still starting, tab changes are let through with no checks or loading.
        If bFormStart = False Then
            If e.Page Is xtpServices Then
                'Make sure we have Job Roles setup
                If RecordCountByField(myDad, "SYSJOBROLES", "agJOBROLES") = 0 Then
                    e.Cancel = True
                    s3GBCode.cMsgBoxOK("Ok", "To use the '" & e.Page.Text & "' section you must have Job Roles setup and assigned to Staff.", "No Job Roles", False, False)
                Else
                    ' Combos, default times and the scheduler are set up only the first time the
                    ' tab is opened. bOrdServLoad keeps the user's later entries from being reset
                    ' on a return visit.
                    If bOrdServLoad = False Then
                        '------------------------------------------------------------
                        PopComboBox(cboxStaffDept, "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT ASC", "DEPARTMENT", False)
                        PopComboBox(cboxSupplier, "SELECT sCOMPANYNAME FROM s3SUPPLIERS ORDER BY sCOMPANYNAME ASC", "sCOMPANYNAME", False)
                        '------------------------------------------------------------
                        deServFrom.DateTime = Now.AddHours(1)
                        deServTo.DateTime = Now.AddHours(2)
                        ' The default slot runs from the next whole hour to the hour after. At
                        ' 14:35 that gives 15:00 to 16:00. When the hours wrap past midnight, the
                        ' dates move on to the next day with them.
                        cboxFromHr.Text = Format(Now.AddHours(1), "HH")
                        cboxFromMin.Text = "00"
                        cboxToHr.Text = Format(Now.AddHours(2), "HH")
                        cboxToMin.Text = "00"
                        ' The services scheduler opens on the current date and time.
                        SchedServices.Start = Now
                        '------------------------------------------------------------
                        txtServiceItem.Focus()
                        bOrdServLoad = True
                    End If
                End If
            End If
            If e.Page Is xtpPromoCodes Then
                ' The promo codes tab is blocked the same way when no promotional codes exist at
                ' all.
                If RecordCountByField(myDad, "SYSPROMOCODES", "agPROMOCODES") = 0 Then
                    e.Cancel = True
                    s3GBCode.cMsgBoxOK("Ok", "To use the '" & e.Page.Text & "' section you must have Promotional Codes setup.", "No Promotional Codes", False, False)
                End If
            End If

        End If

    End Sub

#Region "PromoCodes"
    Private Sub txtPromoCode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPromoCode.ButtonClick
        ' sender is the promo code edit box, read late-bound. Blank or whitespace-only text is
        ' refused, so a search never runs as a bare '%%' match of every code.
        If Trim(sender.text) = "" Then
            s3GBCode.cMsgBoxOK("Ok", "You must enter a Full Code or Part of a Code before you can search.", "Code Problem", False, False)
        Else
            PopPromoCodes(sender.text)
        End If
    End Sub
    ''' <summary>
    ''' Binding an empty table first clears the old rows before the new query runs. Disabled codes
    ''' are still listed; btnAddPromoCode_Click checks the Enabled column before adding.
    ''' </summary>
    Private Sub PopPromoCodes(ByVal mySearchCode As String)
        '---------------------------------------------------------
        Dim myDataTable As New DataTable("Clear")
        GridPromoCodes.DataSource = myDataTable
        '---------------------------------------------------------
        Dim mySQL As String = ""

        mySQL = "SELECT SYSPROMOCODES AS ID, sCODE AS Code, sDESC AS Description, sVALUE AS Value, dSTART AS [From], dEND AS [To], bENABLED as [Enabled] "
        ' Only codes whose date window includes today are returned, with today written as an
        ' MM/dd/yyyy literal. Newest codes come first because of the descending SYSPROMOCODES
        ' order.
        mySQL = mySQL & "FROM agPROMOCODES WHERE sCODE LIKE ? AND (dSTART<='" & Format(Now, "MM/dd/yyyy")
        mySQL = mySQL & "' AND dEND>='" & Format(Now, "MM/dd/yyyy") & "') ORDER BY SYSPROMOCODES DESC"
        '---------------------------------------------------------
        GridViewPromoCodes.Columns.Clear()
        Dim dataadaptorx As New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        ' OleDb uses positional '?' markers, so the "@CODE" name is ignored and only the order of
        ' parameters matters. The % wrapping makes a contains match, so "SUM" finds "SUMMER10".
        dataadaptorx.SelectCommand.Parameters.AddWithValue("@CODE", "%" & mySearchCode & "%")
        Dim datasetx As New DataTable("PromoCodes")
        dataadaptorx.Fill(datasetx)
        GridPromoCodes.DataSource = datasetx
        ' Column indexes follow the SELECT order: 0 is the ID, hidden but still read by name as
        ' "ID" when adding, and 1 to 3 are Code, Description and Value.
        GridViewPromoCodes.Columns(0).Visible = False

        GridViewPromoCodes.Columns(1).Width = 100
        GridViewPromoCodes.Columns(2).Width = 100
        GridViewPromoCodes.Columns(3).Width = 50

    End Sub

    ''' <summary>
    ''' Lists the promo codes already linked to the order in iOrdNo. Because of the LEFT JOIN, a
    ''' link row whose promo code record is gone still shows, with blank Code, Description and
    ''' Value.
    ''' </summary>
    Private Sub PopOrderPromoCodes()
        '---------------------------------------------------------
        Dim myDataTable As New DataTable("Clear")
        GridOrdPromo.DataSource = myDataTable
        '---------------------------------------------------------
        Dim mySQL As String = ""

        mySQL = "SELECT agORDERPROMOCODES.SYSORDERPROMOCODES AS ID, agPROMOCODES.sCODE AS Code, agPROMOCODES.sDESC AS Description, "
        mySQL = mySQL & "agPROMOCODES.sVALUE AS Value "
        mySQL = mySQL & "FROM agORDERPROMOCODES LEFT OUTER JOIN "
        mySQL = mySQL & "agPROMOCODES ON agORDERPROMOCODES.SYSPROMOCODES = agPROMOCODES.SYSPROMOCODES "
        mySQL = mySQL & "WHERE (agORDERPROMOCODES.iORDNO = ?)"
        '---------------------------------------------------------
        GridViewOrdPromo.Columns.Clear()
        Dim dataadaptorx As New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        dataadaptorx.SelectCommand.Parameters.AddWithValue("@ORDNO", iOrdNo)
        Dim datasetx As New DataTable("OrderPromoCodes")
        dataadaptorx.Fill(datasetx)
        GridOrdPromo.DataSource = datasetx
        ' The hidden ID is the SYSORDERPROMOCODES key of the link row, not the promo code's own
        ' ID.
        GridViewOrdPromo.Columns(0).Visible = False

        GridViewOrdPromo.Columns(1).Width = 100
        GridViewOrdPromo.Columns(2).Width = 100

    End Sub


    Private Sub txtPromoCode_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPromoCode.EditValueChanged
    End Sub


#Region "Add Promo Code"
    Private Sub btnAddPromoCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPromoCode.Click

        ' With no focused row nothing happens and no message appears.
        If GridViewPromoCodes.FocusedRowHandle >= 0 Then
            If GridViewPromoCodes.GetRowCellValue(GridViewPromoCodes.FocusedRowHandle, "Enabled") = True Then

                ' When CheckPromoCodeAdded returns True, nothing is changed and the user is told
                ' the code is already on the order.
                If Not CheckPromoCodeAdded() Then
                    Dim myID As String = GridViewPromoCodes.GetRowCellValue(GridViewPromoCodes.FocusedRowHandle, "ID").ToString
                    Dim PromoItemsAdded As Boolean = False
                    Dim mySQL As String
                    ' sPROMOTYPE decides the action: 0 adjusts prices, 1 adds the promo's products
                    ' and 2 does nothing yet. Each test runs its own lookup of the same value.
                    If GetID("sPROMOTYPE", "agPROMOCODES", "SYSPROMOCODES=" & myID) = 0 Then
                        'A Price Adjustment Code
                        ChangePromoTypePrices(myID, "+")
                    End If
                    If GetID("sPROMOTYPE", "agPROMOCODES", "SYSPROMOCODES=" & myID) = 1 Then
                        'An Add a Product Code
                        PromoItemsAdded = AddPromoItems(myID)
                    End If
                    If GetID("sPROMOTYPE", "agPROMOCODES", "SYSPROMOCODES=" & myID) = 2 Then
                        'A Get a Product Free Code
                    End If

                    ' AddPromoItems returns True when an item failed, so the link row is saved
                    ' only when there was no error or the code was not type 1. Items added before
                    ' a failure stay on the order without a link row.
                    If Not PromoItemsAdded Then
                        'Add this Code to the agORDERPROMOCODES Table
                        mySQL = ""
                        Dim myValues As String = ""

                        mySQL = "SYSORDERPROMOCODES,iORDNO,SYSPROMOCODES,iUSERADD,dUSERADD"
                        ' The value list must follow the column order in mySQL. The key comes from
                        ' GetNewSeed, and the date is stored as a quoted MM/dd/yyyy literal like
                        ' the one PopPromoCodes filters on.
                        myValues = GetNewSeed(myDad).ToString & "," & iOrdNo & "," & myID & ","
                        myValues = myValues & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy") & "'"
                        SaveData("agORDERPROMOCODES", mySQL, myValues)

                        'Repopulate the List
                        PopOrderPromoCodes()
                    Else
                        s3GBCode.cMsgBoxOK("Ok", "Could not Add the Prmotional Code to the Order as there was an Error in adding the promotional products. Please check.", "Error", False, False)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The Code you are trying to Add is already added to this order and cannot be added again.", "Code Problem", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "This Code cannot be Added at this time as it is not Enabled.", "Code Problem", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds every product listed in agPROMOPRODS for the promo code, using the promo's sVALUE and
    ''' sVALUETYPE for each item. It returns True if any item threw, so True means failure, not
    ''' success.
    ''' </summary>
    Private Function AddPromoItems(ByVal myPromoID As String) As Boolean
        Dim HasError As Boolean = False
        Dim mySQL As String = ""

        ' The value and value type are read once, before the loop, and the same pair is passed to
        ' every AddAnItem call.
        Dim myValue As Double = GetDbl("agPROMOCODES", "sVALUE", "SYSPROMOCODES=" & myPromoID)
        Dim myValueType As Integer = CInt(GetID("sVALUETYPE", "agPROMOCODES", "SYSPROMOCODES=" & myPromoID))

        Dim myRSet As New ADODB.Recordset
        Dim i As Double = 0.0
        '--- Get all Product set for this Promo Code
        mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE "
        mySQL = mySQL & "FROM agPROMOPRODS LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON agPROMOPRODS.iTYPE = s3STOCKDESCRIPTION.sSTOCKID "
        mySQL = mySQL & "WHERE SYSPROMOCODES=" & myPromoID
        '---------------------------------------------------------
        myRSet.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If myRSet.RecordCount > 0 Then
                myRSet.MoveFirst()
                ' The loop stops at the first failed item; the products after it are not added.
                Do While Not myRSet.EOF And Not HasError
                    '---Insert the Item into the Estimate
                    Try
                        ' The code is written into txtItem before AddAnItem runs. A product row
                        ' with no matching description has a Null sOURCODE, and that assignment
                        ' throws, which counts as an error.
                        txtItem.Text = myRSet.Fields("sOURCODE").Value

                        AddAnItem(True, myValue, myValueType)
                    Catch ex As Exception
                        HasError = True
                    End Try
                    ' MoveNext still runs after a failure, but the loop condition ends the loop on
                    ' the next pass.
                    myRSet.MoveNext()
                Loop
            End If

        Finally
            ' Finally closes the recordset whether the loop ended normally or through an error.
            myRSet.Close()
        End Try

        Return HasError
    End Function

#End Region


#End Region


End Class
