' Lets a user turn the collection-set lines of the current sales order into separate scheduled
' orders. ScheduleCollectionSets walks the order's detail rows and expands each unscheduled one
' into its bill-of-materials children. For each child it proposes a delivery date and route by
' stepping the set's frequency forward, and builds one row of controls in myCollSetForm. Each
' row's panel Tag is its index in arrCOLLETIONSETITEMS, which the date button handler updates when
' the user picks another date and route. The dialog's button checks that every entry has a route,
' then ScheduleCollectionSetItems creates one order per entry by copying the current order iOrdNo
' and flags the source detail row as scheduled.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Expects myRS at its first row with fields bSCHED, sSTOCKID, vFREQ, iFREQ, sQTY, sOURCODE,
    ''' vNAME and SYSID; it is read to EOF, and its RecordCount is used afterwards for the messages.
    ''' </summary>
    Private Sub ScheduleCollectionSets(ByVal myRS As ADODB.Recordset)

        Dim arrCollSetColumns() As String
        Dim iColCount As Integer
        Dim bCreateCollSetButton As Boolean = False

        Cursor.Current = Cursors.WaitCursor

        '// Fault 706
        ReDim arrCollSetColumns(1)
        ' Field names read from each bill-of-materials row into the two description boxes; the
        ' loop further down reads index 1 before index 0.
        arrCollSetColumns(0) = "sOURCODE"
        arrCollSetColumns(1) = "sSHORTDESC"
        ' iColCount is both the next index in arrCOLLETIONSETITEMS and the Tag of the panel built
        ' for it, which is how the date button finds its entry.
        iColCount = 0

        ' The form is reused between calls, so rows from a previous call are cleared before new
        ' ones are built.
        myCollSetForm.Controls.Clear()
        myCollSetForm.FormBorderStyle = FormBorderStyle.FixedDialog
        myCollSetForm.ShowInTaskbar = False
        myCollSetForm.Text = "Schedule Collection Set Items"
        myCollSetForm.MaximizeBox = False
        myCollSetForm.MinimizeBox = False
        myCollSetForm.StartPosition = FormStartPosition.CenterScreen
        myCollSetForm.Width = 510
        myCollSetForm.Height = 300
        myCollSetForm.Name = "frm|SalesOrdsCollSetItems"

        Dim myScrollPanel As New DevExpress.XtraEditors.XtraScrollableControl
        myScrollPanel.Dock = DockStyle.Fill
        myScrollPanel.TabStop = False
        myScrollPanel.AlwaysScrollActiveControlIntoView = True

        Dim sSQLString As String = ""
        Dim myRS2 As New ADODB.Recordset
        Dim iRowCount As Integer = 0
        Dim iCounter As Short = 0
        Dim sDelDate As String = ""
        Dim myRS3 As New ADODB.Recordset
        Dim bCalcDate As Boolean = False
        ' Base date for the next child of a set: the frequency is added to it, so each child is
        ' proposed at the previous child's date plus iFREQ days or months.
        Dim sLastCollSetDate As Date = Nothing
        Dim sLastCollSetBaseDate As Date = Nothing
        Dim bCollSetDatePanel As Boolean = False
        Dim iNextPanelTop As Integer = 0
        Dim bScheduleItem As Boolean = False
        Dim iScheduledItems As Short = 0
        While Not myRS.EOF

            ' Rows already flagged as scheduled build no controls and are only counted for the
            ' message after the loop.
            If myRS.Fields("bSCHED").Value = False Then

                ' Both flags are reset per order line, so each collection set gets its own header
                ' and starts its dates from a fresh GetDelDates lookup.
                bCollSetDatePanel = False

                bCalcDate = False

                sSQLString = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3BILLOFMATERIALS.bQTY, s3BILLOFMATERIALS.bCHILDORDER, "
                sSQLString = sSQLString & "s3BILLOFMATERIALS.bCHILD "
                sSQLString = sSQLString & "FROM s3BILLOFMATERIALS LEFT OUTER JOIN "
                sSQLString = sSQLString & "s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID "
                ' The stock id is concatenated straight into the SQL, so it must be numeric.
                sSQLString = sSQLString & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myRS.Fields("sSTOCKID").Value.ToString & ") "
                ' Ordering by bCHILDORDER then SYSID fixes which child gets the first date and the
                ' order in which the frequency steps are applied.
                sSQLString = sSQLString & "ORDER BY s3BILLOFMATERIALS.bCHILDORDER, s3BILLOFMATERIALS.SYSID"

                ' Cursor type 1 is an ADO keyset cursor, which supports the RecordCount check
                ' below; myRS2 is reused for each order line and closed at the end of each pass.
                myRS2.Open(sSQLString, myDad.myConnection, 1, -1)

                If myRS2.RecordCount > 0 Then

                    While Not myRS2.EOF

                        ' Set once any child row is built; it decides whether the dialog is shown
                        ' at all.
                        bCreateCollSetButton = True

                        '// Create a panel to put everything else in
                        Dim myDatesPanel As New DevExpress.XtraEditors.PanelControl
                        ' The first panel of a set is taller to fit the bold header label. iNextPanelTop
                        ' stacks each panel under the one before.
                        If bCollSetDatePanel = False Then
                            myDatesPanel.Height = 34
                        Else
                            myDatesPanel.Height = 22
                        End If

                        myDatesPanel.Width = myCollSetForm.Width - 50
                        myDatesPanel.Top = iNextPanelTop
                        iNextPanelTop = iNextPanelTop + myDatesPanel.Height
                        myDatesPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        myDatesPanel.TabIndex = iRowCount

                        '//// Find the date
                        '//// Try and pick a date to schedule these orders on.

                        '/// Column 1
                        Dim txtRouteLoad As New DevExpress.XtraEditors.TextEdit
                        txtRouteLoad.Width = 40
                        txtRouteLoad.Properties.ReadOnly = True
                        txtRouteLoad.Dock = DockStyle.Left
                        txtRouteLoad.TabStop = False

                        '/// Column 2 (s3DISPROUTES.ROUTE)
                        Dim txtROUTE As New DevExpress.XtraEditors.TextEdit
                        txtROUTE.Properties.ReadOnly = True
                        txtROUTE.Dock = DockStyle.Left
                        txtROUTE.TabStop = False
                        ' This is the only control in the panel given a Name, which the date
                        ' button handler relies on to find the route box.
                        txtROUTE.Name = "txt|ROUTENAME" & iColCount.ToString

                        '/// Column 3 (Schedule Date)
                        Dim txtSCHEDULEDATE As New DevExpress.XtraEditors.ButtonEdit
                        txtSCHEDULEDATE.TabIndex = iRowCount
                        txtSCHEDULEDATE.Dock = DockStyle.Left
                        txtSCHEDULEDATE.Width = 120

                        ' Typing is swallowed by the two key handlers, so the date only changes
                        ' through the button lookup.
                        AddHandler txtSCHEDULEDATE.ButtonPressed, AddressOf myCollSetItemsDate_ButtonPress
                        AddHandler txtSCHEDULEDATE.KeyPress, AddressOf myCollSetItemsDate_KeyPress
                        AddHandler txtSCHEDULEDATE.KeyUp, AddressOf myCollSetItemsDate_KeyUp

                        ' The first child of a set takes the first available date from
                        ' GetDelDates; later children ask only for the single date that is the
                        ' base date plus the set frequency.
                        If bCalcDate = False Then

                            bCalcDate = True

                            sDelDate = GetDelDates(True, "", "")

                        Else

                            If myRS.Fields("vFREQ").Value = "D" Then

                                ' Example: vFREQ 'D' with iFREQ 14 and a base of 3 March looks up
                                ' 17 March; 'M' with 3 looks up 3 June. Any other vFREQ leaves the
                                ' base unchanged.
                                sLastCollSetBaseDate = sLastCollSetBaseDate.AddDays(myRS.Fields("iFREQ").Value)

                            End If

                            If myRS.Fields("vFREQ").Value = "M" Then

                                sLastCollSetBaseDate = sLastCollSetBaseDate.AddMonths(myRS.Fields("iFREQ").Value)

                            End If

                            sDelDate = GetDelDates(True, " AND (s3DISPSCHEDULEDROUTES.dDATE = '" & Format(sLastCollSetBaseDate, "MM/dd/yyyy") & "') ", "")

                        End If
                        ' GetDelDates returns a status word; on AVAILABLE the rows themselves are
                        ' read from sDelDatesSQL, which this code takes as set by that call.
                        Select Case sDelDate
                            ' No route on the date: the proposed date is still shown, but route
                            ' Tag 0 marks the row unassigned, so the create button refuses until
                            ' the user picks one.
                            Case "NOROUTES"


                                txtSCHEDULEDATE.Text = sLastCollSetBaseDate
                                txtSCHEDULEDATE.ToolTip = "No Route Found For Date. Please Select."
                                txtSCHEDULEDATE.Tag = Format(sLastCollSetBaseDate, "MM/dd/yyyy")
                                txtROUTE.Tag = 0
                                txtSCHEDULEDATE.BackColor = Color.Red

                                txtSCHEDULEDATE.ForeColor = Color.White

                            ' Handled the same way as NOROUTES, including the tooltip text.
                            Case "NOCAPACITY"


                                txtSCHEDULEDATE.Text = sLastCollSetBaseDate
                                txtSCHEDULEDATE.ToolTip = "No Route Found For Date. Please Select."
                                txtSCHEDULEDATE.Tag = Format(sLastCollSetBaseDate, "MM/dd/yyyy")
                                txtROUTE.Tag = 0
                                txtSCHEDULEDATE.BackColor = Color.Red

                                txtSCHEDULEDATE.ForeColor = Color.White

                            Case "AVAILABLE"


                                ' Only the first row of the result is used as the proposal.
                                myRS3.Open(sDelDatesSQL, myDad.myConnection, 1, -1)

                                If myRS3.RecordCount > 0 Then


                                    sLastCollSetDate = Format(myRS3.Fields("SHORTDATE").Value, "dd/MM/yyyy")
                                    ' Moving the base to the date actually found means the next
                                    ' child steps from this one, not from the first child of the
                                    ' set.
                                    sLastCollSetBaseDate = sLastCollSetDate

                                    txtSCHEDULEDATE.Text = sLastCollSetDate
                                    txtSCHEDULEDATE.ToolTip = "Route Ok"
                                    txtROUTE.Text = myRS3.Fields("Route").Value
                                    txtROUTE.Tag = myRS3.Fields("ID").Value
                                    ' The Tag keeps the date as MM/dd/yyyy, the format the button
                                    ' handler parses and the SQL literals use, while the box text
                                    ' shows the Date in the current culture's format.
                                    txtSCHEDULEDATE.Tag = Format(sLastCollSetDate, "MM/dd/yyyy")

                                End If

                                myRS3.Close()

                        End Select

                        myDatesPanel.Controls.Add(txtROUTE)
                        myDatesPanel.Controls.Add(txtSCHEDULEDATE)

                        iCounter = 1

                        ' Runs for iCounter 1 then 0, adding the short description box before the
                        ' code box.
                        While iCounter >= 0

                            Dim myTextEdit As New DevExpress.XtraEditors.TextEdit
                            myTextEdit.Tag = -1
                            myTextEdit.Properties.ReadOnly = True
                            myTextEdit.Dock = DockStyle.Left
                            myTextEdit.Text = myRS2.Fields(arrCollSetColumns(iCounter)).Value
                            myTextEdit.TabStop = False
                            myDatesPanel.Controls.Add(myTextEdit)
                            iCounter = iCounter - 1

                        End While

                        '/// Column 4
                        '// Quantity
                        txtRouteLoad.Text = myRS.Fields("sQTY").Value
                        myDatesPanel.Controls.Add(txtRouteLoad)
                        ' Links the panel to its arrCOLLETIONSETITEMS entry; the date button reads
                        ' this through sender.parent.tag.
                        myDatesPanel.Tag = iColCount


                        '/// Add in the header

                        If bCollSetDatePanel = False Then

                            Dim myLabel As New DevExpress.XtraEditors.LabelControl


                            myLabel.Text = myRS.Fields("sOURCODE").Value + " - Collection Set Frequency is set as '" + myRS.Fields("vNAME").Value + "'"
                            myLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Default
                            myLabel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                            myLabel.Dock = DockStyle.Top
                            myLabel.Font = New Font(myLabel.Font.Name, myLabel.Font.Size, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                            myDatesPanel.Controls.Add(myLabel)
                            bCollSetDatePanel = True

                            '// Store the date in the order of collection set
                            '// so the frequency can be added to it
                            sLastCollSetBaseDate = sLastCollSetDate
                        End If

                        myScrollPanel.Controls.Add(myDatesPanel)

                        '//// Increment everything

                        ReDim Preserve arrCOLLETIONSETITEMS(iColCount)

                        arrCOLLETIONSETITEMS(iColCount).QTY = myRS.Fields("sQTY").Value
                        arrCOLLETIONSETITEMS(iColCount).STOCKID = myRS2.Fields("bCHILD").Value
                        arrCOLLETIONSETITEMS(iColCount).DELDATE = txtSCHEDULEDATE.Text
                        ' ROUTEID 0 is the unassigned marker tested by the create button.
                        arrCOLLETIONSETITEMS(iColCount).ROUTEID = txtROUTE.Tag
                        ' Several entries share one ORDDETID when a set has several children.
                        arrCOLLETIONSETITEMS(iColCount).ORDDETID = myRS.Fields("SYSID").Value

                        iColCount = iColCount + 1

                        iRowCount = iRowCount + 1

                        myRS2.MoveNext()

                    End While

                End If

                myRS2.Close()

            Else

                iScheduledItems += 1

            End If

            myRS.MoveNext()

        End While

        ' Example: with 4 collection lines and 1 scheduled, the singular message shows; with 2
        ' scheduled, the plural one; with all 4 scheduled neither shows, and the already-scheduled
        ' message below covers it.
        If Not iScheduledItems = 0 Then
            If iScheduledItems = 1 Then
                cMsgBoxOK("Ok", "Out of the " & myRS.RecordCount.ToString & " collection set items on this order " & iScheduledItems.ToString & " set has already been scheduled.", "Information", False, False)
            ElseIf Not iScheduledItems = myRS.RecordCount Then
                cMsgBoxOK("Ok", "Out of the " & myRS.RecordCount.ToString & " collection set items on this order " & iScheduledItems.ToString & " sets have already been scheduled.", "Information", False, False)
            End If

        End If

        ' ShowDialog blocks until the form closes, including when ScheduleCollectionSetItems
        ' closes it after creating the orders.
        If bCreateCollSetButton = True Then

            Dim myButton As New DevExpress.XtraEditors.SimpleButton
            myButton.Text = "Create orders for the scheduled items"
            myButton.Height = 28
            myButton.TabStop = False
            myButton.Dock = DockStyle.Bottom
            AddHandler myButton.Click, AddressOf myCollSetItemsToOrdersBtn_Click

            myCollSetForm.Controls.Add(myScrollPanel)
            myCollSetForm.Controls.Add(myButton)

            Cursor.Current = Cursors.Default
            myCollSetForm.ShowDialog()

        Else

            cMsgBoxOK("Ok", "The collection set items on this order have already been scheduled.", "Items Scheduled", False, False)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Refuses to create anything while any entry still has ROUTEID 0; otherwise asks for
    ''' confirmation, where a result of 1 is taken as Yes.
    ''' </summary>
    Private Sub myCollSetItemsToOrdersBtn_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim iCounter As Integer = 0
        Dim bIgnore As Boolean = False
        'Check that all the items have dates and routes
        For iCounter = 0 To arrCOLLETIONSETITEMS.GetUpperBound(0)

            If arrCOLLETIONSETITEMS(iCounter).ROUTEID = 0 Then

                bIgnore = True

                Exit For

            End If

        Next iCounter

        If bIgnore = True Then

            cMsgBoxOK("Ok", "There are still items that haven't been assigned a valid date/route. Please check and amend the items accordingly.", "Information", False, False)

        Else

            If cMsgBox("Yes", "No", "Are you sure you want to schedule and create orders for these items with the current dates and route information?", "Please Confirm", False, False) = 1 Then

                ScheduleCollectionSetItems()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Marking key events handled keeps typed input out of the date box, so DELDATE and ROUTEID
    ''' change only together through the lookup.
    ''' </summary>
    Private Sub myCollSetItemsDate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        e.Handled = True

    End Sub
    Private Sub myCollSetItemsDate_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)

        e.Handled = True

    End Sub

    ''' <summary>
    ''' The sender is the date ButtonEdit, used late-bound; its Tag holds the proposed date as
    ''' MM/dd/yyyy and its parent panel's Tag is the arrCOLLETIONSETITEMS index.
    ''' </summary>
    Private Sub myCollSetItemsDate_ButtonPress(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        Dim dTop As Date = Nothing
        ' Without a Tag, dTop stays at Date's minimum value, so the lookup is not limited by date.
        If sender.tag IsNot Nothing Then
            dTop = Date.ParseExact(sender.tag.ToString, "MM/dd/yyyy", System.Globalization.CultureInfo.CurrentCulture)
        End If
        ' Unlike the proposal lookups, this asks for every date on or after the proposed one, so
        ' the user can only move a row to the same date or later.
        Dim sDatesSQL As String = GetDelDates(False, "", " AND s3DISPSCHEDULEDROUTES.dDATE >= '" & Format(dTop, "MM/dd/yyyy") & "' ")

        Select Case sDatesSQL

            Case "AVAILABLE"

                Dim sGridResult As String = ""

                lblTempDelDate.Text = ""
                ' The grid returns the selected ID column as the route id and writes the Date
                ' column into lblTempDelDate; the route id is stored before it is known whether a
                ' row was chosen.
                arrCOLLETIONSETITEMS(sender.parent.tag).ROUTEID = ShowLookupGrid(myDad, sDelDatesSQL, lblTempDelDate, "Date", "ID", False)

                sGridResult = lblTempDelDate.Text
                ' An empty label means nothing was chosen, so the row's display is left as it was.
                If Not sGridResult = "" Then

                    Dim dGridResult As Date = sGridResult

                    sender.Text = dGridResult

                    sender.BackColor = Color.White
                    sender.ForeColor = Color.Black
                    sender.ToolTip = "Route Ok"

                    ' Only the array is updated here; the date box Tag and the route box Tag keep
                    ' their original values, so the next lookup still starts from the first
                    ' proposed date and the create routine reads the array alone.
                    arrCOLLETIONSETITEMS(sender.parent.tag).DELDATE = dGridResult

                    Dim aControl As Control

                    For Each aControl In sender.parent.controls

                        ' The route box is the only named control in the panel, so the first named
                        ' control gets the route name and the loop stops; a failed lookup moves on
                        ' to the next control.
                        If Not aControl.Name = "" Then

                            Try

                                aControl.Text = GetText("s3DISPROUTES", "rROUTENAME", "SYSID=" & arrCOLLETIONSETITEMS(sender.parent.tag).ROUTEID.ToString)
                                Exit For

                            Catch ex As Exception

                            End Try

                        End If

                    Next

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Each arrCOLLETIONSETITEMS entry becomes its own new order, in array order, with its number
    ''' taken from GetNewSOSeed.
    ''' </summary>
    Private Sub ScheduleCollectionSetItems()

        Dim iCounter As Integer = 0

        Cursor.Current = Cursors.WaitCursor

        Dim sCurrentNewOrdNo As String = ""
        Dim sAllNewOrderNumbers As String = ""

        iCounter = 0

        For iCounter = 0 To arrCOLLETIONSETITEMS.GetUpperBound(0)

            '// 1, increment the ordNO
            '// 2. Create the NEW id
            '// 3. Increase the iOrdno
            '// 4. Store the old NEW id in a variable
            '// 5. Store the current iOrdNo in the table to send to the create sched items on this order routine
            sCurrentNewOrdNo = GetNewSOSeed(myDad).ToString

            sAllNewOrderNumbers &= sCurrentNewOrdNo & ","

            '/// Schedule it
            CreateCollectionSetOrder(arrCOLLETIONSETITEMS(iCounter).DELDATE, arrCOLLETIONSETITEMS(iCounter).ROUTEID, sCurrentNewOrdNo)
            CreateCollectionSetItems(arrCOLLETIONSETITEMS(iCounter).QTY, arrCOLLETIONSETITEMS(iCounter).STOCKID, arrCOLLETIONSETITEMS(iCounter).ORDDETID, sCurrentNewOrdNo)
            ' Flags the source order line as scheduled once per entry, so a set with several
            ' children sets the same row several times.
            UpdateData("s3ORDERDETAIL", "sCOLLSETITEMSCHED", "'True'", "SYSID=" & arrCOLLETIONSETITEMS(iCounter).ORDDETID.ToString)

        Next iCounter

        Cursor.Current = Cursors.Default

        ' Drops the trailing comma, e.g. '101,102,103,' becomes '101,102,103'.
        sAllNewOrderNumbers = Mid(sAllNewOrderNumbers, 1, Len(sAllNewOrderNumbers) - 1)

        ' After the loop, iCounter is one past the last index, which equals the number of orders
        ' made: three entries give '3 orders created'.
        cMsgBoxBig("Ok", "Close", iCounter.ToString & " orders created." & vbCrLf & vbCrLf & sAllNewOrderNumbers, "Done")

        myCollSetForm.Close()

        Try

            ' Copying to the clipboard can throw if another process holds it; a failure is ignored
            ' because the orders already exist.
            Clipboard.SetText(sAllNewOrderNumbers)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clones the current order iOrdNo into order iNewOrdNo: the header row, the info row with the
    ''' delivery date replaced, and the type row. It then prices the new order and books it on
    ''' iRouteID for sDelDate.
    ''' </summary>
    Private Sub CreateCollectionSetOrder(ByVal sDelDate As String, ByVal iRouteID As Long, ByVal iNewOrdNo As String)

        Dim myOLECmd As New OleDbCommand
        myOLECmd.Connection = myDad.myOleConnection
        Dim dDelDate As Date
        Dim iAge As Short = 0
        ' Each new order starts with the status whose code is LORD and the progress whose code is
        ' APO.
        Dim iNewOrdStatus As String = GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'").ToString
        Dim iNewOrdProgress As String = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'").ToString

        Dim sSQL As String
        Dim myRs As New ADODB.Recordset
        Dim iinfoid As Long
        Dim itypeID As Long
        ' INSERT ... SELECT without a column list relies on the value order matching the s3ORDERS
        ' column order exactly, so adding a column to the table breaks it; the source order id
        ' iOrdNo is written into the new row too.
        sSQL = "INSERT INTO s3ORDERS SELECT " & iNewOrdNo & ", CUSTID, USERID, DELID, '" & Format(Now, "MM/dd/yyyy HH:mm") & "', " & iNewOrdStatus & ", " & iNewOrdProgress & ", ORDTYPE, AMENDPERIOD, SALESOUTLET, '" & Format(Now, "MM/dd/yyyy") & "', " & myDad.UserId.ToString & ", '" & Format(Now, "HH:mm:ss") & "', " & iOrdNo & ", null, DELADDID, null, null, null, null, null, null, null, null, null,null,null,null,null,'True','False','False',null,'False',null,null,null,null FROM s3ORDERS WHERE SYSID= " & iOrdNo
        myOLECmd.CommandText = sSQL
        myOLECmd.ExecuteScalar()

        iinfoid = GetNewSeed(myDad)
        '//// set all dates to the sDelDate - an odd one I know!
        dDelDate = sDelDate

        ' Copies the source order's info row; the value after sBUDGET becomes the chosen delivery
        ' date, and the new order id takes the place of sORDERID.
        sSQL = "INSERT INTO s3ORDERINFO SELECT " & iinfoid.ToString & ", sSALES, sCONTACT, sREQDELDATE, sDEFRANGE, sDEFCARC, sDEFHANDLE, sDEFDRAWER, sSOURCEMASTER, sSOURCEDETAIL, sAGE, sAPPDATE, sNOTES, sBUDGET, '" & Format(dDelDate, "MM/dd/yyyy") & "', " & myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy") & "', " & iNewOrdNo.ToString & ", null, sCUSTREF, null, sAPPTIME, null, null, null, null, sDEFWTOP, null,null FROM s3ORDERINFO WHERE sORDERID= " & iOrdNo

        myOLECmd.CommandText = (sSQL)
        myOLECmd.ExecuteScalar()
        SaveNewOrderPrice(iNewOrdNo.ToString, "")


        '//// Something dies here - ORDER TYPE.
        itypeID = GetNewSeed(myDad)


        ' The type row gets its own seed id, and the new order id takes the place of sORDID.
        sSQL = "INSERT INTO s3ORDERTYPE SELECT " & itypeID.ToString & ", sLEVEL1, sLEVEL2, sLEVEL3, sLEVEL4, sLEVEL5, sLEVEL6, sLEVEL7, " & iNewOrdNo.ToString & ", sReason1, sReason2 FROM s3ORDERTYPE WHERE sORDID= " & iOrdNo

        myOLECmd.CommandText = (sSQL)
        myOLECmd.ExecuteScalar()
        ' Books the new order onto the chosen route for the chosen date, using the Date converted
        ' above rather than the string passed in.
        OrderSchedRoutes(dDelDate, False, iRouteID, iNewOrdNo)

    End Sub

End Class
