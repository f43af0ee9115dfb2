' Builds and emails an XML order file for one sales order, and supplies the lookup helpers and the
' Collate button logic for the purchase-order collation form. CreateXMLSO reads the order's
' header, route, info and type rows from the s3 tables, adds the item lines already held in
' arrXMLCodes, writes an indented XML document under cnstFILEPATH and mails it to cnstOrdersEmail.
' btnCollate_Click checks the ticked orders and options, then for collated or continuous mode
' splits the ticked factory orders into commercial and retail lists through CopyOrdersFromLV and
' hands each list to its item-gathering routine while a progress panel is shown. GetID,
' GetSigma3DelID and AdjustQtys run recordset queries on myDad.myConnection, while GetNewPOSeed
' draws a fresh identity from s3POSEED over the main form's OLE DB connection.
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports System.Xml
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form


#Region "  Code for Creation and Manipulation of XML Files    "

    ''' <summary>
    ''' Every lookup below uses CLng(Val(sOrdNo)), so a non-numeric order number is queried as 0,
    ''' while FROMORDERNO and the file name use sOrdNo exactly as passed; arrXMLCodes must already
    ''' be allocated and filled with this order's lines before the call.
    ''' </summary>
    Private Sub CreateXMLSO(ByVal sOrdNo As String)   'For Sales Orders (Continuous & Collated & Single)
        Dim i As Integer = 0
        ' The file name is "ag" followed by the order number, so order 1234 gives ag1234.xml in
        ' cnstFILEPATH.
        Dim sFileName As String = "ag" & sOrdNo
        Dim oRs As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim xtw As XmlTextWriter
        Dim sXmlPath As String = ""

        Try
            ' If the writer cannot be created on the plain name, the catch retries with the
            ' current day, month, two-digit year, hour and minute appended after a dash; a failure
            ' on that second attempt leaves this method with the exception before any XML is
            ' written.
            sXmlPath = cnstFILEPATH & sFileName & ".xml"
            ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8 with no encoding
            ' attribute in the declaration.
            xtw = New XmlTextWriter(sXmlPath, Nothing)
        Catch ex As Exception
            sXmlPath = cnstFILEPATH & sFileName & "-" & Format(Now, "ddMMyyHHmm") & ".xml"
            xtw = New XmlTextWriter(sXmlPath, Nothing)
        End Try

        ' The Finally below closes the writer and any recordset left open, but an exception from a
        ' query still propagates to the caller, so the email step is reached only when the whole
        ' document was written.
        Try
        xtw.Formatting = Formatting.Indented
        xtw.WriteStartDocument()

        'Write the header
        xtw.WriteComment("BELLEROPHON XML SALES ORDER FILE")
        xtw.WriteComment("Version: 1.0")
        xtw.WriteComment("FileName: " & sFileName & ".xml")
        xtw.WriteComment("Created By: " & myDad.lbluser.Text)
        xtw.WriteComment("On: " & Format(Now, "dddd, dd MMMM yyyy") & " at " & Format(Now, "HH:mm"))

        'Get the Order header info:
        Dim sCustAcc As String = ""
        Dim sDelAddID As String = ""
        Dim sDelID As String = ""
        Dim sSO As String = ""
        ' If no order row exists, the four header values stay empty and the CUSTOMERDETAILS and
        ' DELIVERYDETAILS elements are written with empty text rather than being left out.
        sSQL = "SELECT TOP 1 * FROM s3ORDERS WHERE SYSID=" & CLng(Val(sOrdNo))
        ' The same Recordset object is reused for four queries, so each Close must come before the
        ' next Open; ADO raises an error when Open is called on a recordset that is already open.
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            sCustAcc = FixNullInt(oRs.Fields("CUSTID").Value).ToString
            sDelID = FixNullInt(oRs.Fields("DELID").Value).ToString
            sDelAddID = FixNullInt(oRs.Fields("DELADDID").Value).ToString
            sSO = FixNullInt(oRs.Fields("SALESOUTLET").Value).ToString
        End If
        oRs.Close()

        ' Nesting is XMLIMPORT, then XMLORDER holding XMLTYPE, FROMORDERNO, ROUTEID,
        ' CUSTOMERDETAILS, DELIVERYDETAILS, ORDERINFO, ORDERTYPE and ORDERITEMS; the three closing
        ' calls at the end must stay matched to these opens.
        xtw.WriteStartElement("XMLIMPORT")

        'Write the Order Info:
        xtw.WriteStartElement("XMLORDER")
        xtw.WriteStartElement("XMLTYPE")
        ' The fixed type B2BI is the same tag carried in the email subject further down.
        xtw.WriteString("B2BI")
        xtw.WriteEndElement()
        xtw.WriteStartElement("FROMORDERNO")
        xtw.WriteString(sOrdNo)
        xtw.WriteEndElement()

        'Get the Route info:
        Dim sRouteID As String = ""
        ' The route comes from the first schedule-route row linked by oORDERID; with no row,
        ' ROUTEID is written empty.
        sSQL = "SELECT TOP 1 * FROM s3ORDERSCHEDROUTES WHERE oORDERID=" & CLng(Val(sOrdNo))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            sRouteID = FixNullInt(oRs.Fields("oSCHEDROUTEID").Value).ToString
        End If
        oRs.Close()

        'Write the Route Info:
        xtw.WriteStartElement("ROUTEID")
        xtw.WriteString(sRouteID)
        xtw.WriteEndElement()

        'Write Customer Info:
        xtw.WriteStartElement("CUSTOMERDETAILS")
        xtw.WriteStartElement("CUSTOMERID")
        xtw.WriteString(sCustAcc)
        xtw.WriteEndElement()
        xtw.WriteStartElement("SALESOUTLET")
        xtw.WriteString(sSO)
        xtw.WriteEndElement()
        xtw.WriteEndElement()

        'Write Delivery Info:
        xtw.WriteStartElement("DELIVERYDETAILS")
        xtw.WriteStartElement("DELIVERYID")
        xtw.WriteString(sDelID)
        xtw.WriteEndElement()
        xtw.WriteStartElement("DELIVERYADDID")
        xtw.WriteString(sDelAddID)
        xtw.WriteEndElement()
        xtw.WriteEndElement()

        'Get the Extra Order Info
        Dim sSales As String = ""
        Dim sContact As String = ""
        Dim sDefRange As String = ""
        Dim sDefColour As String = ""
        Dim sOrdDate As Date
        Dim sCustRef As String = ""
        sSQL = "SELECT TOP 1 * FROM s3ORDERINFO WHERE sORDERID=" & CLng(Val(sOrdNo))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            sSales = FixNullInt(oRs.Fields("sSALES").Value).ToString
            sContact = FixNullInt(oRs.Fields("sCONTACT").Value).ToString
            sDefRange = FixNullInt(oRs.Fields("sDEFRANGE").Value).ToString
            sDefColour = FixNullInt(oRs.Fields("sDEFCARC").Value).ToString
            ' If no info row is found or its date is null, DELDATE carries the default Date value
            ' instead of a real date.
            If Not IsDBNull(oRs.Fields("sACTDATE").Value) Then sOrdDate = CDate(oRs.Fields("sACTDATE").Value)
            ' The customer reference is read with FixNull rather than FixNullInt, so it is kept as
            ' text instead of being passed through the integer helper like the other info fields.
            sCustRef = FixNull(oRs.Fields("sCUSTREF").Value)
        End If
        oRs.Close()

        ' Write Extra Order Info
        xtw.WriteStartElement("ORDERINFO")
        xtw.WriteStartElement("SALES")
        xtw.WriteString(sSales)
        xtw.WriteEndElement()
        xtw.WriteStartElement("CONTACT")
        xtw.WriteString(sContact)
        xtw.WriteEndElement()
        xtw.WriteStartElement("DEFRANGE")
        xtw.WriteString(sDefRange)
        xtw.WriteEndElement()
        xtw.WriteStartElement("DEFCOL")
        xtw.WriteString(sDefColour)
        xtw.WriteEndElement()
        xtw.WriteStartElement("DELDATE")
        ' CStr on a Date uses the current culture's date and time format, so the DELDATE text
        ' depends on the regional settings of the machine that writes the file.
        xtw.WriteString(CStr(sOrdDate))
        xtw.WriteEndElement()
        xtw.WriteStartElement("CUSTREF")
        xtw.WriteString(sCustRef)
        xtw.WriteEndElement()
        xtw.WriteEndElement()

        'Write Order Type:
        'SELECT Statement for records to use:
        Dim sL1 As String = ""
        Dim sL2 As String = ""
        Dim sL3 As String = ""
        Dim sL4 As String = ""
        Dim sL5 As String = ""
        Dim sL6 As String = ""
        Dim sL7 As String = ""
        Dim sR1 As String = ""
        Dim sR2 As String = ""

        sSQL = "SELECT TOP 1 * FROM s3ORDERTYPE WHERE sORDID=" & CLng(Val(sOrdNo))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            'Make level 1 and 2 SAs as in s3:
            sL1 = FixNullInt(oRs.Fields("sLEVEL1").Value).ToString
            sL2 = FixNullInt(oRs.Fields("sLEVEL2").Value).ToString

            'Make SA for Level 3 automatically = INTERNAL
            sL3 = GetID("SYSID", "s3ORDERTYPELEVEL3", "lDESC='INTERNAL'").ToString
            If sL3 = "0" Then
                sL3 = FixNullInt(oRs.Fields("sLEVEL3").Value).ToString
            End If

            'Do the rest 4->7 as those sent over via Bellerophon:
            sL4 = FixNullInt(oRs.Fields("sLEVEL4").Value).ToString
            sL5 = FixNullInt(oRs.Fields("sLEVEL5").Value).ToString
            sL6 = FixNullInt(oRs.Fields("sLEVEL6").Value).ToString
            sL7 = FixNullInt(oRs.Fields("sLEVEL7").Value).ToString

            'Make SA for Reasons as in s3:
            sR1 = FixNullInt(oRs.Fields("sREASON1").Value).ToString
            sR2 = FixNullInt(oRs.Fields("sREASON2").Value).ToString

        End If
        oRs.Close()

        ' Write Order Type
        xtw.WriteStartElement("ORDERTYPE")
        xtw.WriteStartElement("LEVEL1")
        xtw.WriteString(sL1)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL2")
        xtw.WriteString(sL2)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL3")
        xtw.WriteString(sL3)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL4")
        xtw.WriteString(sL4)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL5")
        xtw.WriteString(sL5)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL6")
        xtw.WriteString(sL6)
        xtw.WriteEndElement()
        xtw.WriteStartElement("LEVEL7")
        xtw.WriteString(sL7)
        xtw.WriteEndElement()
        xtw.WriteStartElement("REASON1")
        xtw.WriteString(sR1)
        xtw.WriteEndElement()
        xtw.WriteStartElement("REASON2")
        xtw.WriteString(sR2)
        xtw.WriteEndElement()
        xtw.WriteEndElement()

        xtw.WriteStartElement("ORDERITEMS")
        ' Each item writes QTY, CODE and RANGE as three sibling elements directly under ORDERITEMS
        ' with no wrapper per line, so a reader must take them in groups of three in order; two
        ' items give six child elements.
        For i = 0 To arrXMLCodes.GetUpperBound(0)
            xtw.WriteStartElement("QTY")
            xtw.WriteString(CStr(arrXMLCodes(i).QTY))
            xtw.WriteEndElement()
            xtw.WriteStartElement("CODE")
            xtw.WriteString(arrXMLCodes(i).CODE)
            xtw.WriteEndElement()
            xtw.WriteStartElement("RANGE")
            xtw.WriteString(arrXMLCodes(i).RANGE)
            xtw.WriteEndElement()
        Next
        xtw.WriteEndElement() '<-- Closes the ORDERITEMS Tag
        xtw.WriteEndElement() '<-- Closes the XMLORDER Tag
        xtw.WriteEndElement() '<-- Closes the XMLIMPORT Tag
        xtw.WriteEndDocument()
        Finally
            ' Closing the writer here flushes the document to disk, which must happen before the
            ' file is opened as an email attachment below.
            If oRs.State = ADODB.ObjectStateEnum.adStateOpen Then oRs.Close()
            xtw.Close()
        End Try

        'Create the Attachment to send:
        Try
            ' Any failure to attach or send is reported to the user, and the XML file stays on
            ' disk.
            Dim attAch As New Net.Mail.Attachment(sXmlPath)
            ' The file is sent from and to the same orders address; the attachment opens a stream
            ' on the file written above.
            SendEmail(cnstOrdersEmail, cnstOrdersEmail, "Bellerophon Internal XML Order File [B2BI]", "Bellerophon to Bellerophon XML Order File (INTERNAL)", False, attAch, "")
        Catch ex As Exception
            cMsgBoxOK("Ok", "The XML Order File could not be sent: " & ex.Message, "Error", False, False)
            Exit Sub
        End Try
    End Sub

#End Region


#Region " Collation Common Routines"
    ''' <summary>
    ''' Returns the requested quantity raised to the minimum level stored for this stock and range
    ''' pair; supplier pack, cost and minimum-order data are read from two more tables along the
    ''' way, and myCommOutlet chooses between the commercial and retail cost columns.
    ''' </summary>
    Private Function AdjustQtys(ByVal myQty As Integer, ByVal mySuppID As String, ByVal myRangeCostID As String, ByVal myRangeID As String, ByVal myStockID As String, ByVal myPOVal As Double, ByVal myCommOutlet As Boolean) As Integer
        Dim myNewQty As Integer = myQty
        Dim oRs As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sMin As Integer = 0
        Dim sMax As Integer = 0
        Dim sMOQ As Integer = 0
        Dim sPackSize As Integer = 0
        Dim sMinOrdQty As Double = 0
        Dim sCost As Double = 0

        sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & CLng(Val(myStockID)) & " AND sRANGEID=" & CLng(Val(myRangeID))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With no level row for the pair, sMin stays 0, so any non-negative quantity comes back
        ' unchanged.
        If oRs.RecordCount > 0 Then
            sMax = FixNullInt(oRs.Fields("sMAX").Value)
            sMin = FixNullInt(oRs.Fields("sMIN").Value)
        End If
        oRs.Close()

        sSQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & CLng(Val(myRangeCostID))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            sMOQ = FixNullInt(oRs.Fields("sMINORDQTY").Value)
            sPackSize = FixNullInt(oRs.Fields("sPACKSIZE").Value)
            If myCommOutlet Then
                sCost = FixNullInt(oRs.Fields("sCOMMCOST").Value)
            Else
                sCost = FixNullInt(oRs.Fields("sRETAILCOST").Value)
            End If
        End If
        oRs.Close()

        sSQL = "SELECT * FROM s3SUPPLIERS WHERE SYSID=" & CLng(Val(mySuppID))
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRs.RecordCount > 0 Then
            sMinOrdQty = FixNullInt(oRs.Fields("sMINDORDQTY").Value)
        End If
        oRs.Close()

        ' The raise adds exactly the shortfall: asking for 3 with sMin 10 adds 7 and returns 10,
        ' while asking for 12 returns 12 because it already meets the minimum.
        If myQty < sMin Then      'Asking for less than MIN hence CAN ONLY ORDER MIN
            myNewQty += sMin - myQty
        End If
        Return myNewQty
    End Function
    ''' <summary>
    ''' Returns the SYSID of the customer's first address flagged HEADOFFICE = 'Y', as text, or "0"
    ''' when the customer has no head-office address.
    ''' </summary>
    Private Function GetSigma3DelID(ByVal myCustID As String) As String
        Dim sSql As String = ""
        Dim myRs As New ADODB.Recordset
        Dim mySalesOutletDelAddID As Long = 0

        sSql = "SELECT TOP 1 * FROM s3CUSTOMERADDRESSES WHERE (CUSTOMERID = " & CLng(Val(myCustID)) & ") AND (HEADOFFICE = 'Y')"
        myRs.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myRs.RecordCount > 0 Then
            mySalesOutletDelAddID = myRs.Fields("SYSID").Value
        End If
        myRs.Close()

        Return mySalesOutletDelAddID.ToString
    End Function
    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long
        Try
            Dim CMD As OleDbCommand, SEEDCMD2 As OleDbCommand, SEEDCMD3 As OleDbCommand
            Dim NewID As Integer = 0
            Dim myTime As String = Format(Now, "HH:mm")
            Dim myDate As String = Format(Now, "MM/dd/yyyy")
            CMD = New OleDbCommand("INSERT INTO s3POSEED (pIDDate,pIDTime) VALUES ('" & myDate & "','" & myTime & "')", myMain.myOleConnection)
            SEEDCMD2 = New OleDbCommand("SELECT @@IDENTITY from s3POSEED", myMain.myOleConnection)

            CMD.ExecuteScalar()
            NewID = SEEDCMD2.ExecuteScalar
            ' The subtraction is done before the string join, so a new identity of 57 gives
            ' "DELETE FROM s3POSEED where pPOSEED=56", removing the row numbered one below the new
            ' one.
            SEEDCMD3 = New OleDbCommand("DELETE FROM s3POSEED where pPOSEED=" & NewID - 1, myMain.myOleConnection)
            SEEDCMD3.ExecuteScalar()
            Return NewID


        Catch ex As Exception
            ' After this message the function ends without a Return, so the caller receives 0 as
            ' the PO seed.
            cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)
        End Try
    End Function
    ''' <summary>
    ''' Builds the query text directly from the three arguments and returns the first row's field
    ''' value through FixNullInt, or 0 when nothing matches; any quoting inside the WHERE text, such
    ''' as lDESC='INTERNAL', is the caller's job.
    ''' </summary>
    Private Function GetID(ByRef myField As String, ByRef myTable As String, ByRef myWhere As String) As Long
        Dim sSql As String = ""
        Dim myRs As New ADODB.Recordset
        Dim myID As Long = 0

        sSql = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRs.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myRs.RecordCount > 0 Then
            myID = FixNullInt(myRs.Fields(myField).Value)
        End If
        myRs.Close()

        Return myID
    End Function
#End Region


#Region "   Orders Grid Operations  "
    Private Sub btnCollate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollate.Click
        Dim bMRP As Boolean = False
        ' Ticked orders drawn in blue are the MRP orders; one such order stops every mode, and
        ' bMRP then serves as the general stop flag for the checks that follow.
        Dim bIsMRPOrder As Boolean = False  'At least 1 MRP Ticked
        For Each myItem As ListViewItem In lviewFactOrders.Items
            If myItem.Checked Then
                If myItem.ForeColor = Color.Blue Then
                    bIsMRPOrder = True
                End If
            End If
        Next
        If bIsMRPOrder Then
            bMRP = True
            cMsgBoxOK("Ok", "You have an MRP order ticked for Collation. MRP orders cannot be collated and have to be done individually.", "Cannot Continue", False, False)
        End If
        If Not bMRP Then
            ' At least one of the appliance, to-order and stock item-type boxes must be ticked
            ' before any mode can run.
            If chkbAppl.Checked = False And chkbToOrder.Checked = False And chkbStock.Checked = False Then
                bMRP = True
                cMsgBoxOK("Ok", "You must have at least one Item Type option ticked.", "Cannot Continue", False, False)
            End If
        End If
        If Not bMRP Then
            If rbSingle.Checked Then
                ' Single mode works from the highlighted row, not the ticked ones, and takes the
                ' order type from the row's eighth column.
                If lviewFactOrders.SelectedItems.Count > 0 Then
                    tcFactOrders.TabPages.Clear()
                    tcFactOrders.TabPages.Add(tpOrderNo)
                    tcFactOrders.TabPages.Add(tpItems)
                    tcFactOrders.SelectedTab = tpItems
                    txtOrdType.Text = lviewFactOrders.SelectedItems(0).SubItems(7).Text
                    txtPONotes.Text = ""
                    ShowSingle()
                Else
                    cMsgBoxOK("Ok", "There is no Order Selected. Please Select one from the List.", "No Order", False, False)
                End If
            End If

            If rbCollated.Checked Then
                ' Collated mode needs at least two ticked orders; a cMsgBox result of 1 is the Yes
                ' answer.
                If lviewFactOrders.CheckedItems.Count > 1 Then
                    Dim myChoice As Long = cMsgBox("Yes", "No", "Please Note that this may take several minutes depending on the number of Orders Ticked for Creation.", "Create Collated for these Orders?", False, False)
                    If myChoice = 1 Then
                        tcFactOrders.TabPages.Clear()
                        tcFactOrders.TabPages.Add(tpCollated)
                        tcFactOrders.SelectedTab = tpCollated
                        Cursor.Current = Cursors.WaitCursor
                        tcCollated.SelectedTab = tpRetail
                        ' Selecting the Retail tab and then the Commercial tab leaves the
                        ' Commercial page showing while the collation runs.
                        tcCollated.SelectedTab = tpCommercial
                        '11/05/09 Found that Lower Resolution Screens were not positioning
                        '         the Collated progress correctly over the grid.
                        '         Changed to work off dgColComSuppItems.
                        pProgress.Left = dgColComSuppItems.Width / 2 - pProgress.Width / 2
                        ' Together with the Left setting, this centres the progress panel over the
                        ' commercial grid: a grid 600 high with a panel 100 high puts Top at 300 -
                        ' 50 = 250.
                        pProgress.Top = dgColComSuppItems.Height / 2 - pProgress.Height / 2
                        ' The order and summary lists are cleared first so that a second run does
                        ' not add its orders on top of the previous run's.
                        lvComOrds.Items.Clear()
                        lvRetOrds.Items.Clear()
                        lviewComSummary.Items.Clear()
                        lviewRetSummary.Items.Clear()
                        ' The code-error text is reset here so that the closing warning lists only
                        ' supplier problems found during this run, across both passes.
                        sMsgCodeErr = ""
                        lblProgHead.Text = "Collating Commercial Orders..."
                        pb1.Value = 0
                        pProgress.Visible = True
                        pProgress.Refresh()
                        ' The commercial pass runs first; the progress maximum is set only after
                        ' the copy so that it equals the number of orders that pass will step
                        ' through.
                        CopyOrdersFromLV(True, lvComOrds)
                        pb1.Maximum = lvComOrds.Items.Count
                        lblCommHead.Text = "Commercial Orders (" & lvComOrds.Items.Count.ToString & ")"
                        GetCollatedOrderItems(lvComOrds, dgColComSuppItems, True)
                        lblProgHead.Text = "Collating Retail Orders..."
                        CopyOrdersFromLV(False, lvRetOrds)
                        pb1.Maximum = lvRetOrds.Items.Count
                        ' The bar is reset before the retail pass so that it starts from zero
                        ' again.
                        pb1.Value = 0
                        pProgress.Refresh()
                        lblRetHead.Text = "Retail Orders (" & lvRetOrds.Items.Count.ToString & ")"
                        GetCollatedOrderItems(lvRetOrds, dgColRetSuppItems, False)
                        pProgress.Visible = False
                        Cursor.Current = Cursors.Default
                        cMsgBoxOK("Ok", "Collated Items Created.", "Complete", False, False)
                        ' The supplier-error warning appears only after the completion message,
                        ' and only when either pass recorded a problem code.
                        If Not sMsgCodeErr = "" Then
                            cMsgBoxBig("Ok", "Cancel", "The Following Codes have some Supplier information Missing and may not show in the list to be Purchased. Please Check." & vbCrLf & vbCrLf & sMsgCodeErr, "Supplier Information Errors")
                        End If
                    End If
                Else
                    cMsgBoxOK("Ok", "You must Tick more than one Order for you to be able to Create a Collated PO.", "Collation Error", False, False)
                End If
            End If
            If rbContinuous.Checked Then
                ' Continuous mode follows the same steps as collated mode but with its own tab,
                ' lists, grids and progress panel, and also needs at least two ticked orders.
                If lviewFactOrders.CheckedItems.Count > 1 Then
                    Dim myChoice As Long = cMsgBox("Yes", "No", "Please Note that this may take several minutes depending on the number of Orders Ticked for Creation.", "Create Continuous for these Orders?", False, False)
                    If myChoice = 1 Then
                        tcFactOrders.TabPages.Clear()
                        tcFactOrders.TabPages.Add(tpContinuous)
                        tcFactOrders.SelectedTab = tpContinuous
                        Cursor.Current = Cursors.WaitCursor
                        tcCont.SelectedTab = tpContRet
                        tcCont.SelectedTab = tpContCom
                        '11/05/09 Found that Lower Resolution Screens were not positioning
                        '         the Continuous progress correctly over the grid.
                        '         Changed to work off dgContComItems.
                        pContStat.Left = dgContComItems.Width / 2 - pContStat.Width / 2
                        ' Centres the continuous progress panel over the commercial continuous
                        ' grid in the same way as the collated panel.
                        pContStat.Top = dgContComItems.Height / 2 - pContStat.Height / 2
                        lvContComOrds.Items.Clear()
                        lvContRetOrds.Items.Clear()
                        lvContComSummary.Items.Clear()
                        lvContRetSummary.Items.Clear()
                        ' Reset for the same reason as in the collated branch, so the warning at
                        ' the end covers only this run.
                        sMsgCodeErr = ""
                        lblContStatHeading.Text = "Continuous Commercial Orders..."
                        pbContStat.Value = 0
                        pContStat.Visible = True
                        pContStat.Refresh()
                        CopyOrdersFromLV(True, lvContComOrds)
                        pbContStat.Maximum = lvContComOrds.Items.Count
                        lblContComHeading.Text = "Commercial Orders (" & lvContComOrds.Items.Count.ToString & ")"
                        GetContinuousOrderItems(lvContComOrds, dgContComItems, True)
                        lblContStatHeading.Text = "Continuous Retail Orders..."
                        CopyOrdersFromLV(False, lvContRetOrds)
                        pbContStat.Maximum = lvContRetOrds.Items.Count
                        pbContStat.Value = 0
                        pContStat.Refresh()
                        lblContRetHeading.Text = "Retail Orders (" & lvContRetOrds.Items.Count.ToString & ")"
                        ' The retail continuous items are gathered only after the commercial ones
                        ' are complete, matching the order used in the collated branch.
                        GetContinuousOrderItems(lvContRetOrds, dgContRetItems, False)
                        pContStat.Visible = False
                        Cursor.Current = Cursors.Default
                        cMsgBoxOK("Ok", "Continuous Items Created.", "Complete", False, False)
                        If Not sMsgCodeErr = "" Then
                            cMsgBoxBig("Ok", "Cancel", "The Following Codes have some Supplier information Missing and may not show in the list to be Purchased. Please Check." & vbCrLf & vbCrLf & sMsgCodeErr, "Supplier Information Errors")
                        End If
                    End If
                Else
                    cMsgBoxOK("Ok", "You must Tick more than one Order for you to be able to Create a Continuous PO.", "Continuous Error", False, False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ticked orders whose fourth column reads exactly "Commercial" go to the commercial list when
    ''' bComOutlet is True; any other text, including an empty one, sends the order to the retail
    ''' list.
    ''' </summary>
    Private Sub CopyOrdersFromLV(ByVal bComOutlet As Boolean, ByVal myLV As ListView)
        'Copy all ticked orders from the FACTORY ORDERs ListView into the COMMERCIAL or RETAIL OUTLET one for Collation
        'according to bComOutlet
        Dim myNewItem As New ListViewItem
        If bComOutlet Then
            For Each myItem As ListViewItem In lviewFactOrders.Items
                If myItem.Checked Then
                    If myItem.SubItems(3).Text = "Commercial" Then
                        ' Each row is cloned because a ListViewItem can belong to only one
                        ' ListView; adding the original row to a second list would raise an error.
                        myNewItem = myItem.Clone()
                        myLV.Items.Add(myNewItem)
                    End If
                End If
            Next
        Else
            For Each myItem As ListViewItem In lviewFactOrders.Items
                If myItem.Checked Then
                    If Not myItem.SubItems(3).Text = "Commercial" Then
                        myNewItem = myItem.Clone()
                        myLV.Items.Add(myNewItem)
                    End If
                End If
            Next
        End If
    End Sub

#End Region


End Class
