' Handles the continuous-order and supplier-detail parts of the purchase order collation form:
' moving a collated item to another supplier, turning checked supplier summaries into purchase
' orders, deleting unordered collation lines, rebuilding XML sales order files, and hover help.
' Every change is made to rows of the s3POCOLLATION table, and the grids and summary lists are
' then reloaded from the database rather than edited in place. The commercial and retail
' continuous views share handlers; the grid that opened the context menu decides which collated
' order list, summary list and generate button are used. Grid and list columns are read by fixed
' position, so their layouts must keep those positions.
Imports System.Runtime.InteropServices
Imports BELLEROPHON.clsEmail
Imports ADODB
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraGauges.Core.Base
Imports System.EventArgs
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml
Imports DevExpress.XtraEditors
Imports BELLEROPHON.clsNarrative

Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    'Create Summary Lists
    Private Structure ALLOCATEDITEMS
        Friend STOCKID As Long
        Friend RANGEID As Long
        Friend QTY As Integer
        Friend ONORD As Integer
        Friend COMMOUTLET As Boolean
    End Structure
    ''' <summary>
    ''' Structures are value types, so an element read out of an array is a copy; changes must be
    ''' made through the array index, as ReGenXMLOrdFile does with its arrays.
    ''' </summary>
    Private Structure ORDEREDSUPPS
        Friend SUPPID As Long
    End Structure
    Private Structure SUPPLIERS
        Friend SUPPNAME As String
        Friend QTY As Integer
        Friend TOTAL As Double
        Friend SUPPID As Long
    End Structure
    Private Structure POITEMS
        Friend QTY As Double
        Friend ITEMCODE As String
        Friend ITEMDESC As String
        Friend SUPPCODE As String
        Friend SUPPNAME As String
        Friend LEADTIME As Integer
        Friend RETCOST As Double
        Friend COMMCOST As Double
        Friend SUPPID As Long
        Friend ORDSYSID As Long
        Friend PONO As Long
        Friend DELDATE As Date
        Friend OURCODE As String
        Friend ITEMID As String
        Friend MORECHOICES As Boolean
        Friend RANGEID As Long
        Friend STOCKID As Long
        Friend STOCKSUPPID As Long
    End Structure
    ''' <summary>
    ''' ReGenXMLOrdFile fills one entry per order number it meets, and each entry leads to one
    ''' CreateXMLSO call.
    ''' </summary>
    Private Structure XMLORDNOS
        Friend ORDNO As String
    End Structure
    ''' <summary>
    ''' ReGenXMLOrdFile fills one entry per accepted grid row, holding its quantity, item code,
    ''' order number and the range ID looked up for that row.
    ''' </summary>
    Private Structure XMLCODES
        Friend QTY As Integer
        Friend CODE As String
        Friend ORDNO As String
        Friend RANGE As String
    End Structure

#Region "Collation into Utilities"
    ''' <summary>
    ''' Moves an unordered continuous item to the supplier picked in lvMoreSupps. It clears USEME on
    ''' the lines of the supplier in use, sets it on the chosen supplier's matching lines, then
    ''' reloads the item grid and summary for the same order set.
    ''' </summary>
    Private Sub btnUseCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseCont.Click

        ' The second query reads its IDs from the selected supplier row, so there must be one.
        If lvMoreSupps.SelectedItems.Count = 0 Then
            cMsgBoxOK("Ok", "If you want to Use a Different Supplier for the Item then you must Select one from the List.", "No Supplier Selected", False, False)
            Exit Sub
        End If

        Dim sql As String = ""
        Dim RS As New Recordset
        ' The grid that opened the context menu decides whether the commercial or the retail
        ' collated order list is used.
        Dim dg As Windows.Forms.DataGridView = cmsContItems.SourceControl()
        Dim lv As Windows.Forms.ListView = Nothing
        Dim btn As Windows.Forms.Button = Nothing
        Dim myOrdNos As String = ""
        If dg Is dgContComItems Then
            myOrdNos = sCollatedComOrders
        Else
            myOrdNos = sCollatedRetOrders
        End If

        sql = "SELECT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
        sql += "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SYSID, s3POCOLLATION.SUPPID, "
        sql += "s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID,s3POCOLLATION.ITEMORDERED "
        sql += "FROM s3POCOLLATION LEFT OUTER JOIN "
        sql += "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        ' The order list is pasted straight into IN (...), so it must already be a comma-separated
        ' list of order numbers; an empty list makes the SQL invalid.
        sql += "WHERE (s3POCOLLATION.ORDNO IN (" & myOrdNos & ")) AND "
        ' Cells 15, 17 and 18 of the selected grid row hold the supplier, BOM and range cost IDs
        ' of the supplier now in use.
        sql += "(s3POCOLLATION.SUPPID = " & CLng(dg.SelectedRows(0).Cells(15).Value) & ") AND "
        sql += "(s3POCOLLATION.BOMID = " & CLng(dg.SelectedRows(0).Cells(17).Value) & ") AND "
        sql += "(s3POCOLLATION.RANGECOSTID = " & CLng(dg.SelectedRows(0).Cells(18).Value) & ")"
        RS.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If RS.RecordCount > 0 Then
            While Not RS.EOF
                ' The ITEMORDERED='False' condition leaves lines already ordered unchanged, so
                ' only open lines lose the current supplier.
                UpdateData("s3POCOLLATION", "USEME", "'False'", "SYSID=" & RS.Fields("SYSID").Value.ToString & " AND ITEMORDERED='False'")
                RS.MoveNext()
            End While
        End If
        RS.Close()

        sql = "SELECT SYSID, ITEMORDERED "
        sql += "FROM s3POCOLLATION "
        sql += "WHERE (s3POCOLLATION.ORDNO IN (" & myOrdNos & ")) AND "
        ' Subitems 7, 9 and 10 of the chosen row hold the new supplier's supplier, BOM and range
        ' cost IDs.
        sql += "(s3POCOLLATION.SUPPID = " & CLng(lvMoreSupps.SelectedItems(0).SubItems(7).Text) & ") AND "
        sql += "(s3POCOLLATION.BOMID = " & CLng(lvMoreSupps.SelectedItems(0).SubItems(9).Text) & ") AND "
        sql += "(s3POCOLLATION.RANGECOSTID = " & CLng(lvMoreSupps.SelectedItems(0).SubItems(10).Text) & ")"
        RS.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If RS.RecordCount > 0 Then
            While Not RS.EOF
                ' Marking these lines USEME='True' after the old ones were cleared means one
                ' supplier is in use for the item.
                UpdateData("s3POCOLLATION", "USEME", "'True'", "SYSID=" & RS.Fields("SYSID").Value.ToString & " AND ITEMORDERED='False'")
                RS.MoveNext()
            End While
        End If

        ShowContinuousItems(myOrdNos, dg)

        If dg Is dgContComItems Then
            lv = lvContComSummary
            btn = btnContGenerateCom
        Else
            lv = lvContRetSummary
            btn = btnContGenerateRet
        End If

        ShowCollatedSummary(myOrdNos, lv, btn)

        ' RS still holds the second query here; it is only closed once the views have been
        ' reloaded.
        RS.Close()
        myForm.Close()

    End Sub
    ''' <summary>
    ''' Creates one purchase order per checked supplier in the commercial summary, after a delivery
    ''' date has been set and the user confirms. With nothing checked the click does nothing.
    ''' </summary>
    Private Sub btnContGenerateCom_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If lvContComSummary.CheckedItems.Count > 0 Then
            If chkContComDelDate.Checked Then
                If cMsgBox("Yes", "No", btnContGenerateCom.Text & "?", "Please Confirm", False, False) = 1 Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Dim i As System.Windows.Forms.ListViewItem = Nothing
                    myPONOsCreated = ""

                    For Each i In lvContComSummary.Items
                        If i.Checked Then
                            ' Subitem 10 holds the supplier ID; this call differs from the retail
                            ' one only in its seventh argument, True here.
                            SavePO(i.Index, i.SubItems(10).Text, dgContComItems, lvContComSummary, chkContComDelDate, dtpContComDelDate, True, True, False, True, "")
                        End If
                    Next

                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    ' Mid from position 2 drops the first character of the list built up during
                    ' the loop, so a list such as ",101,102" is shown as "101,102".
                    myPONOsCreated = Mid(myPONOsCreated, 2)
                    cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & Chr(13) & Chr(10) & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    SendPOAlert(myDad.UserId, "has Created the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    ' The grid and summary are reloaded so they reflect the orders just saved.
                    ShowContinuousItems(sCollatedComOrders, dgContComItems)
                    ShowCollatedSummary(sCollatedComOrders, lvContComSummary, btnContGenerateCom)
                End If
            Else
                cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Retail counterpart of btnContGenerateCom_Click, using the retail summary, grid, date
    ''' controls and order list.
    ''' </summary>
    Private Sub btnContGenerateRet_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If lvContRetSummary.CheckedItems.Count > 0 Then
            If chkContRetDelDate.Checked Then
                If cMsgBox("Yes", "No", btnContGenerateRet.Text & "?", "Please Confirm", False, False) = 1 Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Dim i As System.Windows.Forms.ListViewItem = Nothing
                    myPONOsCreated = ""

                    For Each i In lvContRetSummary.Items
                        If i.Checked Then
                            ' Same call as the commercial one except the seventh argument is
                            ' False.
                            SavePO(i.Index, i.SubItems(10).Text, dgContRetItems, lvContRetSummary, chkContRetDelDate, dtpContRetDelDate, False, True, False, True, "")
                        End If
                    Next

                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    myPONOsCreated = Mid(myPONOsCreated, 2)
                    cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & Chr(13) & Chr(10) & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    SendPOAlert(myDad.UserId, "has Created the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    ShowContinuousItems(sCollatedRetOrders, dgContRetItems)
                    ShowCollatedSummary(sCollatedRetOrders, lvContRetSummary, btnContGenerateRet)
                End If
            Else
                cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' All four delivery-date checkboxes forward to ChkChanged with the checkbox itself as the
    ''' sender.
    ''' </summary>
    Private Sub chkColComDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ChkChanged(sender)
    End Sub
    Private Sub chkColRetDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ChkChanged(sender)
    End Sub
    Private Sub chkConRetDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ChkChanged(sender)
    End Sub
    Private Sub chkConComDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ChkChanged(sender)
    End Sub

#End Region

#Region "Delete Items"
    ''' <summary>
    ''' Deletes a line from a single order's supplier grid, unless cell 12 marks it as already
    ''' ordered.
    ''' </summary>
    Private Sub DeleteItemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click

        ' Cell 12 holds "Y" once the item has been ordered; the comparison is late bound on the
        ' cell value.
        If Not dgSuppItems.SelectedRows(0).Cells(12).Value = "Y" Then
            If cMsgBox("Yes", "No", "Are you sure you want to Delete this item?", "Please Confirm", False, False) = 1 Then
                Try
                    ' Cells 16 and 19 give the stock-supplier ID and order number, so every
                    ' collation row for that stock supplier in that order is deleted.
                    DelData("s3POCOLLATION", "STOCKSUPPID=" & CLng(dgSuppItems.SelectedRows(0).Cells(16).Value) & " AND ORDNO=" & _
                             CLng(dgSuppItems.SelectedRows(0).Cells(19).Value))
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error in Deleting the Item.", "Error", True, False)
                End Try
                ' The reload runs even after a failed delete, so the views always show what is in
                ' the table.
                ShowSingleItems(lblOrderNo.Text)
                ShowSingleSummary(lblOrderNo.Text)
            End If
        Else
            cMsgBoxOK("Ok", "Cannot Delete this item as it has been ordered.", "Delete Item", False, False)
        End If


    End Sub
    ''' <summary>
    ''' Continuous-view counterpart of the single-order delete; the grid that opened the menu picks
    ''' the order list, summary list and button to refresh.
    ''' </summary>
    Private Sub DeleteItemToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem1.Click

        Dim dg As Windows.Forms.DataGridView = cmsContItems.SourceControl()

        If Not dg.SelectedRows(0).Cells(12).Value = "Y" Then
            If cMsgBox("Yes", "No", "Are you sure you want to Delete this item?", "Please Confirm", False, False) = 1 Then
                Dim lv As Windows.Forms.ListView = Nothing
                Dim btn As Windows.Forms.Button = Nothing
                Dim myOrdNos As String = ""
                If dg Is dgContComItems Then
                    myOrdNos = sCollatedComOrders
                Else
                    myOrdNos = sCollatedRetOrders
                End If

                Try
                    ' Same key as the single-order delete: stock-supplier ID from cell 16 and
                    ' order number from cell 19.
                    DelData("s3POCOLLATION", "STOCKSUPPID=" & CLng(dg.SelectedRows(0).Cells(16).Value) & " AND ORDNO=" & _
                             CLng(dg.SelectedRows(0).Cells(19).Value))
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error in Deleting the Item.", "Error", True, False)
                End Try
                ShowContinuousItems(myOrdNos, dg)
                If dg Is dgContComItems Then
                    lv = lvContComSummary
                    btn = btnContGenerateCom
                Else
                    lv = lvContRetSummary
                    btn = btnContGenerateRet
                End If
                ShowCollatedSummary(myOrdNos, lv, btn)
            End If
        Else
            cMsgBoxOK("Ok", "Cannot Delete this item as it has been ordered.", "Delete Item", False, False)
        End If

    End Sub
#End Region

#Region "Help File"
    ''' <summary>
    ''' Opens help for the hovered control, titled with the control's Text, or "Help" when it has
    ''' none or it is blank.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim myText As String
        Try
            ' sender is late bound, so a control with no Text property falls into the Catch and
            ' gets the default title.
            myText = sender.Text
        Catch ex As Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"

        ' sender.Name is also late bound but sits outside the Try.
        Call ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub

#Region "Context Help"

    ''' <summary>
    ''' Walks the control tree depth first, attaching DoHelp to the MouseHover of every control at
    ''' any depth; children are handled before their parent's handler is added.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each c As Control In ParentCont.Controls

            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If

            Try
                ' AddHandler adds a new handler on each call, so walking the same controls twice
                ' would show help twice per hover; the Load handler walks the tree only once.
                AddHandler c.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call ItterateControls(Me)

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Rebuilds the XML files for the supplier selected in a summary list; only the list named
    ''' LVIEWSUMMARY (any case) is handled, using dgSuppItems, and other lists do nothing.
    ''' </summary>
    Private Sub ReGenerateXMLFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReGenerateXMLFileToolStripMenuItem.Click

        Dim lv As ListView = cmsTickAll.SourceControl()
        Dim lvItem As ListViewItem = lv.SelectedItems(0)
        Dim dg As DataGridView = Nothing
        If UCase(lv.Name) = "LVIEWSUMMARY" Then dg = dgSuppItems
        If Not dg Is Nothing Then
            ' Subitem 10 of the summary row holds the supplier ID, matched against column 15 of
            ' the grid.
            ReGenXMLOrdFile(lvItem.SubItems(10).Text, dg)
        End If

    End Sub

    ''' <summary>
    ''' Collects the order numbers and item lines for one supplier from the grid, then calls
    ''' CreateXMLSO once per collected order. A failure stops the loop, emails the failing order
    ''' number and tells the user.
    ''' </summary>
    Private Sub ReGenXMLOrdFile(ByVal mySUPPID As String, ByVal dgItems As DataGridView)

        ' ReDim to -1 leaves both arrays empty, so nothing from an earlier run carries over.
        ReDim arrXMLCodes(-1)
        ReDim arrXMLOrders(-1)
        Dim iPointer As Integer = 0
        Dim iCount As Short = 0
        Dim iXMLCodesCount As Integer = 0
        Dim sRange As String = ""
        Dim sRow As DataGridViewRow

        Dim sOurCode As String = ""
        Dim sLastOrderRead As String = ""
        For Each sRow In dgItems.Rows
            ' The grid cell is compared with the supplier ID string, so only rows for that
            ' supplier are used.
            If sRow.Cells(15).Value = mySUPPID Then
                ' Rows whose first cell is "0" are skipped.
                If Not sRow.Cells(0).Value = "0" Then
                    sRange = GetID("sRANGEID", "s3STOCKRANGECOSTING", "SYSID=" & CLng(sRow.Cells("RANGECOSTID").Value)).ToString
                    sOurCode = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & CheckString(sRow.Cells("Item Code").Value) & "'").ToString
                    ' Each accepted row grows the code array by one, so iXMLCodesCount equals its
                    ' length after the loop.
                    ReDim Preserve arrXMLCodes(iXMLCodesCount)
                    ReDim Preserve arrXMLOrders(iCount)

                    ' Only a change from the previous accepted row's order number adds an order,
                    ' so rows grouped by order give one entry each; row orders 5, 5, 7, 5 give the
                    ' entries 5, 7, 5.
                    If Not sLastOrderRead = sRow.Cells("ORDNO").Value.ToString Then
                        sLastOrderRead = sRow.Cells("ORDNO").Value.ToString
                        arrXMLOrders(iCount).ORDNO = sRow.Cells("ORDNO").Value.ToString
                        iCount += 1
                    End If

                    arrXMLCodes(iXMLCodesCount).QTY = sRow.Cells("Qty Req").Value.ToString
                    arrXMLCodes(iXMLCodesCount).CODE = sRow.Cells("Item Code").Value.ToString
                    arrXMLCodes(iXMLCodesCount).ORDNO = sRow.Cells("ORDNO").Value.ToString
                    arrXMLCodes(iXMLCodesCount).RANGE = sRange
                    iXMLCodesCount += 1
                End If
            End If
        Next

        'Create XML Sales Order Files
        Try
            ' Only the first iCount entries hold order numbers, so the loop stops there.
            For iPointer = 0 To iCount - 1
                CreateXMLSO(arrXMLOrders(iPointer).ORDNO)
            Next
            cMsgBoxOK("Ok", "XML File Re Generated.", "Done.", False, False)
        Catch ex As Exception
            ' iPointer still holds the loop index at the failure, so the email names the order
            ' that failed.
            SendEmail(cnstOrdersEmail, cnstXMLErrEmail, "Bellerophon Internal XML Order Creation Error (SO" & arrXMLOrders(iPointer).ORDNO.ToString & ")", "An error occurred during the creation of the XML order file from the Purchasing section for SO" & arrXMLOrders(iPointer).ORDNO.ToString, False, Nothing, "")
            cMsgBoxOK("Ok", "Error creating the internal XML order.", "Error", False, False)
        End Try


    End Sub

    ''' <summary>
    ''' Enables the Re Generate XML item only when a summary row is selected and its subitem 12 is
    ''' "Y".
    ''' </summary>
    Private Sub cmsTickAll_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTickAll.Opening
        'make sure that it is an Oustanding PO or it dousnt show the Re Gen XML Option for the supplier details
        Try
            Dim lvSum As ListView = cmsTickAll.SourceControl()
            If lvSum.SelectedItems.Count > 0 Then
                If Not lvSum.SelectedItems(0).SubItems(12).Text = "Y" Then
                    ReGenerateXMLFileToolStripMenuItem.Enabled = False
                Else
                    ReGenerateXMLFileToolStripMenuItem.Enabled = True
                End If
            Else
                ReGenerateXMLFileToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            ' Any failure reading the source list, such as a source control that is not a
            ' ListView, leaves the item disabled.
            ReGenerateXMLFileToolStripMenuItem.Enabled = False
        End Try
    End Sub

End Class
