' Holds part of a purchase-order collation form: private record structures for suppliers,
' allocated items and order lines, context-menu actions that clear purchase flags on a factory
' order, ADODB-driven filling of combo boxes, a pop-up list of one order's appliance and sink/tap
' lines, and hover help wiring. Data is read through recordsets opened on myDad.myConnection and
' shown in list views or combo boxes. Flag changes go back to s3ORDERS through UpdateData, and the
' matching list-view cell is blanked at once. At Load, ItterateControls walks the whole control
' tree so that hovering any control calls DoHelp.
Imports ADODB
Imports System.Drawing.Printing
Imports Microsoft.DirectX

Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-supplier tally of item quantity and cost total, keyed by SUPPID.
    ''' </summary>
    Private Structure SUPPLIERS
        Dim SUPPNAME As String
        Dim QTY As Integer
        Dim TOTAL As Double
        Dim SUPPID As Long
    End Structure
    Private Structure ORDEREDSUPPS
        Dim SUPPID As Long
    End Structure
    ''' <summary>
    ''' One stock item allocated to an order, with the quantity asked for and the quantity already
    ''' on order.
    ''' </summary>
    Private Structure ALLOCATEDITEMS
        Dim STOCKID As Long
        Dim RANGEID As Long
        Dim QTY As Integer
        Dim ONORD As Integer
        Dim COMMOUTLET As Boolean
    End Structure

#Region " Windows Form Designer generated code "

	Friend WithEvents pAppls As System.Windows.Forms.Panel
	Friend WithEvents lvAppls As System.Windows.Forms.ListView

#End Region

    ''' <summary>
    ''' One line headed for a purchase order, carrying both the supplier side (code, name, lead
    ''' time, costs) and the stock side (range, stock and stock-supplier ids).
    ''' </summary>
    Private Structure POITEMS
        Dim QTY As Double   'Changed to double to accomodate Promo minis
        Dim ITEMCODE As String
        Dim ITEMDESC As String
        Dim SUPPCODE As String
        Dim SUPPNAME As String
        Dim LEADTIME As Integer
        Dim RETCOST As Double
        Dim COMMCOST As Double
        Dim SUPPID As Long
        Dim ORDSYSID As Long
        Dim PONO As Long
        Dim DELDATE As Date
        Dim OURCODE As String
        Dim ITEMID As String
        Dim MORECHOICES As Boolean
        Dim RANGEID As Long
        Dim STOCKID As Long
        Dim STOCKSUPPID As Long
    End Structure

    Private Sub MarkApplAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myOrdSYSID As String = ""
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ' Drops the first two characters of the first column and keeps the rest, e.g. "AB1234"
            ' gives "1234". Val then turns non-numeric text into 0, so no row matches.
            myOrdSYSID = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            ' The value is passed pre-quoted as 'False' because it is placed straight into the SQL
            ' text.
            UpdateData("s3ORDERS", "APPLPURCH", "'False'", "SYSID=" & CLng(Val(myOrdSYSID)))
            ' Column 5 shows the appliance flag. Blanking it keeps the list in step without a
            ' reload.
            lviewFactOrders.SelectedItems(0).SubItems(5).Text = ""
        End If
    End Sub

    Private Sub MarkOtherAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myOrdSYSID As String = ""
        If lviewFactOrders.SelectedItems.Count > 0 Then
            myOrdSYSID = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            ' Same as the appliance handler, but it clears OTHERPURCH and the column 6 cell.
            UpdateData("s3ORDERS", "OTHERPURCH", "'False'", "SYSID=" & CLng(Val(myOrdSYSID)))
            lviewFactOrders.SelectedItems(0).SubItems(6).Text = ""
        End If
    End Sub

    'This Routine Populates any Combobox
    'With the results of the sent SQL Statement
    'And displays the value of the sent Display Field
    Private Sub PopComboBox(ByVal myCombobox As ComboBox, ByVal mySQL As String, ByVal myShowField As String)
        Dim myCount As Short
        Dim myRecordset As Recordset
        Try
            myRecordset = New ADODB.Recordset
            ' A keyset cursor is opened so that RecordCount holds the real row count used by the
            ' loop below.
            myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            'If records found, populate
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                ' The box is cleared only when rows come back, so an empty result leaves the old
                ' choices in place.
                myCombobox.Items.Clear()
                ' "ALL" is always the first choice, ahead of the query rows.
                myCombobox.Items.Add("ALL")
                For myCount = 0 To myRecordset.RecordCount - 1 Step 1
                    myCombobox.Items.Add(myRecordset.Fields(myShowField).Value)
                    myRecordset.MoveNext()
                Next myCount
            End If
            myRecordset.Close()
            myRecordset = Nothing
        Catch myError As Exception
            ' Any failure shows one message, and the box keeps whatever items were added before
            ' the error.
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    Private Sub cboxSOutlets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cboxSOutlets_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs on every drop-down, so the list always matches the outlets table at that moment.
        PopComboBox(cboxSOutlets, "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC", "NAME")
    End Sub

    Private Sub txtDelName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelName.TextChanged
    End Sub

    Private Sub btnShowAppl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAppl.Click
        Dim SQLQuery As String = ""
        Dim myRecordset As Recordset
        myRecordset = New ADODB.Recordset

        ' Joins each order detail line to its stock description and type, and to the code and
        ' description of its supplier for that costing range.
        SQLQuery = "SELECT  s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKSUPPLIERS.sSUPPCODE, "
        SQLQuery = SQLQuery & "s3STOCKSUPPLIERS.sSUPPDESC "
        SQLQuery = SQLQuery & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        SQLQuery = SQLQuery & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
        SQLQuery = SQLQuery & "s3STOCKSUPPS RIGHT OUTER JOIN "
        SQLQuery = SQLQuery & "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
        SQLQuery = SQLQuery & "s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
        SQLQuery = SQLQuery & "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND "
        SQLQuery = SQLQuery & "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID RIGHT OUTER JOIN "
        SQLQuery = SQLQuery & "s3ORDERDETAIL ON s3STOCKRANGECOSTING.sSTOCKID = s3ORDERDETAIL.sITEM ON "
        SQLQuery = SQLQuery & "s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
        ' Keeps only lines of the order shown in lblOrderNo that have not been exploded (a NULL
        ' counts as False) and use the default supplier, with stock type code 15 or 16.
        SQLQuery = SQLQuery & "WHERE (s3ORDERDETAIL.sORDERID = " & CLng(Val(lblOrderNo.Text)) & ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'False') AND (s3STOCKSUPPS.sDEFAULT = 'True') AND "
        SQLQuery = SQLQuery & "(s3STOCKTYPES.sTYPECODE IN (15, 16))"

        myRecordset.Open(SQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        Dim myitem As ListViewItem
        Dim tmpUpdateString As String
        If myRecordset.RecordCount > 0 Then
            ' The list is refreshed only when matches exist. Otherwise the panel is hidden, so
            ' stale rows are never shown.
            lvAppls.Items.Clear()
            myRecordset.MoveFirst()
            Do While Not myRecordset.EOF
                tmpUpdateString = myRecordset.Fields("sOURCODE").Value
                myitem = New ListViewItem(tmpUpdateString)
                myitem.SubItems.Add(FixNull(myRecordset.Fields("sSHORTDESC").Value))
                myitem.SubItems.Add(FixNull(myRecordset.Fields("sSUPPCODE").Value))
                myitem.SubItems.Add(FixNull(myRecordset.Fields("sSUPPDESC").Value))
                lvAppls.Items.AddRange(New ListViewItem() {myitem})
                myRecordset.MoveNext()
            Loop
            ' Centres the panel on pSuppItems, e.g. a width of 800 and a panel of 400 give Left =
            ' 200.
            pAppls.Left = (pSuppItems.Width / 2) - (pAppls.Width / 2)
            pAppls.Top = (pSuppItems.Height / 2) - (pAppls.Height / 2)
            pAppls.Visible = True
        Else
            pAppls.Visible = False
            s3GBCode.cMsgBoxOK("Ok", "No Appliances/Sink & Taps were found for this Order.", "Not Found", False, False)
        End If
        myRecordset.Close()
        myRecordset = Nothing

    End Sub
    Private Sub btnCloseAppls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pAppls.Visible = False
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myCurField As String
        Try
            ' sender is late-bound. A control without a Text property throws, so the fallback
            ' "Help" is used.
            myCurField = sender.text
        Catch Ex As Exception
            myCurField = "Help"
        End Try
        If myCurField = "" Then
            myCurField = "Help"
        End If
        ' The form name and control name identify the help topic, and the control text or "Help"
        ' serves as its caption.
        ShowHelp(Me.Name, sender.Name, myDad, myCurField, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myControl As Control In ParentCont.Controls
            'This will drill down into containers
            If myControl.Controls.Count > 0 Then ItterateControls(myControl)

            'Add Help MouseHover as required
            Try
                ' Containers receive the handler as well, so hovering a panel or group also opens
                ' help.
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch Ex As Exception
                'CAUGHT
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once, so each control present at load gets exactly one hover handler. Controls added
    ''' later get none.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ITTERATE THROUGH ALL CONTROLS SO AS TO ADD MOUSEHOVER EVENTHANDLER
        ItterateControls(Me)

    End Sub
End Class
