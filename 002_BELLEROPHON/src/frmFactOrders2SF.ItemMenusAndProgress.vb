' Handles the factory-order item list: context-menu status changes, timer refreshes, label
' printing, and counts of purchase-order lines by receipt status. The three status menu items pass
' a progress code to UpdateOrdDetProgress. It writes the code only if the database still holds the
' value shown in the list, then recolours the row. It then recomputes the whole order's progress,
' stores it in s3ORDERS and reloads the detail through GetOrdDetail. cmsItems_Opening first runs
' DisableItemOptions to set which menu items are visible, then enables status changes by the
' item's current progress and myDad.SecClear. Both print handlers switch tRefreshItems off while
' they run and back on at the end.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Other Procs"
    ''' <summary>
    ''' Returns True when the purchase order has at least one line whose stock type code is 2 or 3
    ''' and whose pSTATUS starts with REC. COUNT always yields one row, so the real test is RECCNT
    ''' &gt; 0. For example, two such lines give RECCNT 2 and True, and none give 0 and False.
    ''' </summary>
    Private Function IsRec(ByVal myPONo As String) As Boolean
        IsRec = False
        Dim mySQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim myCmd As New ADODB.Command

        ' The outer joins keep every s3POLINE row even without costing or description rows, but
        ' the WHERE test on sTYPECODE then drops lines whose type is missing, because NULL fails
        ' IN (2, 3).
        mySQL = "SELECT COUNT(s3POLINE.SYSID) AS RECCNT " & _
                "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN " & _
                "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN " & _
                "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN " & _
                "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
        mySQL = mySQL & "WHERE (s3POLINE.pPONO = ?) AND (s3STOCKTYPES.sTYPECODE IN (2, 3)) AND (s3POLINE.pSTATUS LIKE 'REC%')"

        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL
        ' The PO number is bound as a parameter of up to 50 characters rather than joined into the
        ' SQL text.
        myCmd.Parameters.Append(myCmd.CreateParameter("PONO", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 50, myPONo))
        ' A keyset cursor is opened because ADO reports RecordCount as -1 on a forward-only
        ' cursor, and the check below depends on a real count.
        rs.Open(myCmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            If rs.Fields("RECCNT").Value > 0 Then
                IsRec = True
            End If
        End If

        rs.Close()

    End Function
    ''' <summary>
    ''' Mirror of IsRec with NOT LIKE: True when any type 2 or 3 line on the order has a status not
    ''' starting with REC. A line whose pSTATUS is NULL fails both LIKE and NOT LIKE, so it counts
    ''' in neither function.
    ''' </summary>
    Private Function IsNotRec(ByVal myPONo As String) As Boolean
        IsNotRec = False
        Dim mySQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim myCmd As New ADODB.Command

        mySQL = "SELECT COUNT(s3POLINE.SYSID) AS RECCNT " & _
                "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN " & _
                "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN " & _
                "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN " & _
                "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
        mySQL = mySQL & "WHERE (s3POLINE.pPONO = ?) AND (s3STOCKTYPES.sTYPECODE IN (2, 3)) AND (s3POLINE.pSTATUS NOT LIKE 'REC%')"

        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL
        myCmd.Parameters.Append(myCmd.CreateParameter("PONO", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 50, myPONo))
        rs.Open(myCmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            If rs.Fields("RECCNT").Value > 0 Then
                IsNotRec = True
            End If
        End If

        rs.Close()

    End Function
#End Region

#Region "Menu Events"
    ''' <summary>
    ''' The list refresh is skipped while txtFindOrder holds text. The detail pane reloads only when
    ''' an order is current, meaning myOrderNo is not zero.
    ''' </summary>
    Private Sub tRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRefresh.Tick
        If txtFindOrder.Text = "" Then
            btnRefreshList.PerformClick()
        End If

        If Not myOrderNo = 0 Then
            Call GetOrdDetail(myOrderNo)
        End If

    End Sub
    ''' <summary>
    ''' Does nothing without a selection. Otherwise it sets myUpdateOrdProg and asks
    ''' UpdateOrdDetProgress to move the selected item to the picked code.
    ''' </summary>
    Private Sub ChangeItemToPickedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeItemToPickedToolStripMenuItem.Click
        If lviewItems.SelectedItems.Count > 0 Then
            myUpdateOrdProg = True
            UpdateOrdDetProgress(s3GBCode.cnstPICKED, "PICKED")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the picked handler, using the assembled code.
    ''' </summary>
    Private Sub ChangeItemStatusToAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeItemStatusToAsToolStripMenuItem.Click
        If lviewItems.SelectedItems.Count > 0 Then
            myUpdateOrdProg = True
            UpdateOrdDetProgress(s3GBCode.cnstASSEMBLED, "ASSEMBLED")
        End If
    End Sub
    ''' <summary>
    ''' After packing, if chkLblonPack is ticked and column 18 of the item is empty, a label is
    ''' printed through cmsItemPrint. The same empty column 18 test decides which items the
    ''' print-all handler labels.
    ''' </summary>
    Private Sub ChangeItemStatusToPackedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeItemStatusToPackedToolStripMenuItem.Click
        If lviewItems.SelectedItems.Count > 0 Then
            myUpdateOrdProg = True
            UpdateOrdDetProgress(s3GBCode.cnstPACKED, "PACKED")
            If chkLblonPack.Checked = True Then
                If lviewItems.SelectedItems(0).SubItems(18).Text = "" Then
                    cmsItemPrint.PerformClick()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs DisableItemOptions first so visibility is settled before enabled states are set. Column
    ''' 2 of the selected item supplies the captions and column 15 holds its progress code.
    ''' </summary>
    Private Sub cmsItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItems.Opening
        Try
            Call DisableItemOptions()
            If lviewItems.SelectedItems.Count > 0 Then
                ViewBoms.Enabled = True
                ViewBoms.Text = "View BOMs For a " & lviewItems.SelectedItems(0).SubItems(2).Text

                cmsItemPrint.Enabled = True
                cmsItemPrint.Text = "Print Label For a " & lviewItems.SelectedItems(0).SubItems(2).Text

                cmsSendMissingParts.Enabled = True
                cmsSendMissingParts.Text = "Send Missing/Damaged Parts For a " & lviewItems.SelectedItems(0).SubItems(2).Text

                ' When the item is picked, Assembled and Packed are always offered, while Picked
                ' needs SecClear of at least 7. When it is assembled, only Packed is free. When it
                ' is packed, all three need clearance 7.
                If lviewItems.SelectedItems(0).SubItems(15).Text = s3GBCode.cnstPICKED Then
                    If myDad.SecClear >= 7 Then
                        ChangeItemToPickedToolStripMenuItem.Enabled = True
                    Else
                        ChangeItemToPickedToolStripMenuItem.Enabled = False
                    End If
                    ChangeItemStatusToAsToolStripMenuItem.Enabled = True
                    ChangeItemStatusToPackedToolStripMenuItem.Enabled = True
                End If
                If lviewItems.SelectedItems(0).SubItems(15).Text = s3GBCode.cnstASSEMBLED Then
                    If myDad.SecClear >= 7 Then
                        ChangeItemToPickedToolStripMenuItem.Enabled = True
                        ChangeItemStatusToAsToolStripMenuItem.Enabled = True
                    Else
                        ChangeItemToPickedToolStripMenuItem.Enabled = False
                        ChangeItemStatusToAsToolStripMenuItem.Enabled = False
                    End If
                    ChangeItemStatusToPackedToolStripMenuItem.Enabled = True
                End If
                If lviewItems.SelectedItems(0).SubItems(15).Text = s3GBCode.cnstPACKED Then
                    If myDad.SecClear >= 7 Then
                        ChangeItemToPickedToolStripMenuItem.Enabled = True
                        ChangeItemStatusToAsToolStripMenuItem.Enabled = True
                        ChangeItemStatusToPackedToolStripMenuItem.Enabled = True
                    Else
                        ChangeItemToPickedToolStripMenuItem.Enabled = False
                        ChangeItemStatusToAsToolStripMenuItem.Enabled = False
                        ChangeItemStatusToPackedToolStripMenuItem.Enabled = False
                    End If
                End If

                ToolStripMenuItem5.Enabled = True
                cmsDesp.Enabled = True

                ' An item with no progress ("0") or a code below cnstPICKED gets all three status
                ' choices at any clearance, overriding the blocks above.
                If lviewItems.SelectedItems(0).SubItems(15).Text = "0" Or lviewItems.SelectedItems(0).SubItems(15).Text < s3GBCode.cnstPICKED Then
                    ChangeItemToPickedToolStripMenuItem.Enabled = True
                    ChangeItemStatusToAsToolStripMenuItem.Enabled = True
                    ChangeItemStatusToPackedToolStripMenuItem.Enabled = True
                End If

            Else
                ' With nothing selected, every item action is disabled. cmsAwaitDel is set only in
                ' this branch, so with a selection it keeps whatever state it last had.
                ViewBoms.Enabled = False
                ViewBoms.Text = "No Item Selected"
                cmsItemPrint.Enabled = False
                cmsItemPrint.Text = "No Item Selected"
                cmsSendMissingParts.Enabled = False
                cmsSendMissingParts.Text = "No Item Selected"
                ChangeItemToPickedToolStripMenuItem.Enabled = False
                ChangeItemStatusToAsToolStripMenuItem.Enabled = False
                ChangeItemStatusToPackedToolStripMenuItem.Enabled = False
                cmsAwaitDel.Enabled = False
                ToolStripMenuItem5.Enabled = False
                cmsDesp.Enabled = False
            End If
        Catch ex As Exception
            ' Any error while preparing the menu cancels the opening, so the menu does not appear.
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' Only items whose Tag is blank are shown or hidden, according to CanUserAccessNew for this
    ''' form's name, the item's name and the user id. An error ends the loop silently and leaves the
    ''' remaining items unchanged.
    ''' </summary>
    Private Sub DisableItemOptions()
        Try
            Dim myItem As ToolStripItem
            For Each myItem In cmsItems.Items
                If myItem.Tag = "" Then
                    If CanUserAccessNew(myDad, Me.Name, myItem.Name, myDad.UserId.ToString, False, False) Then
                        myItem.Visible = True
                    Else
                        myItem.Visible = False
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies myProgID to the selected item with a concurrency check, then refreshes the order's
    ''' overall progress. myStatus is overwritten with the order's progress code and drives the
    ''' order row's colour. Column 14 holds the detail SYSID and column 15 the progress code the
    ''' list currently shows.
    ''' </summary>
    Private Sub UpdateOrdDetProgress(ByRef myProgID As String, ByRef myStatus As String)

        Dim myFound As Boolean
        Dim mySQL As String = ""
        Dim mySQL2 As String = ""
        Dim rs As New ADODB.Recordset
        Dim myCmd As New ADODB.Command
        Dim myOleCmd As New OleDbCommand
        Dim myPrevProg As String = ""
        Dim myD As frmBellerophon
        Dim myPFore As Color = Color.Black
        Dim myPBack As Color = Color.MistyRose
        Dim myOrdStat As Short

        ' Reads the stored progress so a change made elsewhere since the list loaded is not
        ' overwritten.
        mySQL2 = "SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID=?"
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL2
        myCmd.Parameters.Append(myCmd.CreateParameter("SYSID", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 50, lviewItems.SelectedItems(0).SubItems(14).Text))
        rs.Open(myCmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' If the stored value equals the cell, myFound stays False and the update goes ahead. If
        ' it differs, the update is skipped. When no row is found or sDETPROG is NULL, myFound
        ' keeps its default of False, so the update also proceeds.
        If rs.RecordCount > 0 Then
            If rs.Fields("sDETPROG").Value IsNot DBNull.Value Then
                If rs.Fields("sDETPROG").Value = lviewItems.SelectedItems(0).SubItems(15).Text Then
                    myFound = False
                Else
                    myFound = True
                End If
            End If
        End If
        rs.Close()

        ' Example: the cell and the database both hold the picked code and the user chooses
        ' Packed. The row is written, turns lime green, and the order progress is recomputed.
        If myFound = False Then
            'Update previous first
            Try 'id exists, so do an update
                myD = myDad
                mySQL = "UPDATE s3ORDERDETAIL SET sDETPROG=? WHERE SYSID=?"
                myOleCmd.CommandText = mySQL
                myOleCmd.Parameters.AddWithValue("@PROG", myProgID)
                myOleCmd.Parameters.AddWithValue("@SYSID", lviewItems.SelectedItems(0).SubItems(14).Text)
                myOleCmd.Connection = myD.myOleConnection
                ' ExecuteScalar runs the UPDATE without checking the affected-row count, so a
                ' SYSID that matches no row still passes as success.
                myOleCmd.ExecuteScalar()
                ' The cell text changes only if the UPDATE succeeds. A failure leaves the item,
                ' its colouring and the order progress as they were.
                lviewItems.SelectedItems(0).SubItems(15).Text = myProgID

            Catch ex As Exception
                ' On failure the sub exits here, so neither the order progress nor
                ' CalcAssembledUnits runs.
                s3GBCode.cMsgBoxOK("Ok", "The Item Status could not be changed.", "Change Item Status", False, False)
                Exit Sub
            End Try
            ' Back colour follows the new stage: red picked, orange assembled, lime green packed,
            ' dark gray missing, deep sky blue despatched, light blue awaiting delivery. Fore
            ' colour is white by default, black when column 13 is "Yes", and dark blue when column
            ' 17 is "False"; the later test wins when both apply.
            If myProgID = s3GBCode.cnstPICKED Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.Red
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.Red
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.Red
                End If
            End If
            If myProgID = s3GBCode.cnstASSEMBLED Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.Orange
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.Orange
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.Orange
                End If
            End If
            If myProgID = s3GBCode.cnstPACKED Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.LimeGreen
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.LimeGreen
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.LimeGreen
                End If
            End If
            If myProgID = s3GBCode.cnstMISSING Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.DarkGray
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.DarkGray
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.DarkGray
                End If
            End If
            If myProgID = s3GBCode.cnstDESPATCHED Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.DeepSkyBlue
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.DeepSkyBlue
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.DeepSkyBlue
                End If
            End If
            If myProgID = s3GBCode.cnstAWAITDEL Then
                lviewItems.SelectedItems(0).ForeColor = Color.White
                lviewItems.SelectedItems(0).BackColor = Color.LightBlue
                If lviewItems.SelectedItems(0).SubItems(13).Text = "Yes" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.Black
                    lviewItems.SelectedItems(0).BackColor = Color.LightBlue
                End If
                If lviewItems.SelectedItems(0).SubItems(17).Text = "False" Then
                    lviewItems.SelectedItems(0).ForeColor = Color.DarkBlue
                    lviewItems.SelectedItems(0).BackColor = Color.LightBlue
                End If
            End If

            '=========================================================
            'need to also change the progress of a Factory order status

            myOrdStat = GetLatestProg(myOrderNo, "<=", "20", myDad)
            Dim myOrdProgID As String = ""
            ' GetLatestProg is called with "<=" and "20"; a result of 0 means no progress was
            ' found and the status becomes "No Status". Otherwise GetID turns that oORDER value
            ' into the s3ORDERPROGRESS SYSID.
            If myOrdStat <> 0 Then

                Dim myr As Long = GetID("SYSID", "s3ORDERPROGRESS", "oORDER=" & myOrdStat.ToString, myDad)
                myOrdProgID = myr.ToString
                'check if partdesp to partdesp
                If myOrdProgID = s3GBCode.cnstDESPATCHED Then
                    ' A despatched result is lowered to part-despatched if any detail line of the
                    ' order is not despatched, with NULL counted as 0. Example: three items, two
                    ' despatched and one packed, gives cnstPARTDESP.
                    If CondRecordCount(myDad, "s3ORDERDETAIL", "ISNULL(sDETPROG,0) <> " & s3GBCode.cnstDESPATCHED & " AND sORDERID=" & myOrderNo.ToString) > 0 Then
                        myOrdProgID = s3GBCode.cnstPARTDESP
                    End If
                End If
                ' The order-level code is stored on s3ORDERS, and its oCODE text is read back into
                ' myStatus for colouring.
                UpdateData("s3ORDERS", "ORDPROGRESS", myOrdProgID, "SYSID=" & myOrderNo.ToString)
                myStatus = GetText("oCODE", "s3ORDERPROGRESS", "SYSID=" & myOrdProgID, myDad)
            Else
                myStatus = "No Status"
            End If

            ' Only PICK, ASMBLY, PACK and "No Status" change the colours. Any other code keeps the
            ' defaults of black on MistyRose.
            If myStatus = "PICK" Then
                myPFore = Color.White
                myPBack = Color.Red
            End If
            If myStatus = "ASMBLY" Then
                myPFore = Color.White
                myPBack = Color.Orange
            End If
            If myStatus = "PACK" Then
                myPFore = Color.White
                myPBack = Color.LimeGreen
            End If

            If myStatus = "No Status" Then
                myPFore = Color.Black
                myPBack = Color.MistyRose
            End If

            ' If myFactOrdIndex is outside lviewFactOrders, the exception is ignored and the order
            ' row keeps its old colour.
            Try
                lviewFactOrders.Items(myFactOrdIndex).ForeColor = myPFore
                lviewFactOrders.Items(myFactOrdIndex).BackColor = myPBack
            Catch

            End Try

            ' Reloads the detail so the list shows the stored values, not only the cell edited
            ' above.
            Call GetOrdDetail(myOrderNo)
            '=========================================================

        Else
            ' The item was changed elsewhere, so its row is not written. The order progress is
            ' still recomputed and stored the same way, and the list is reloaded. The only
            ' difference is that "No Status" shows red text on MistyRose.
            Dim myCheckStatus As Short = GetLatestProg(myOrderNo, "<=", "20", myDad)
            Dim myOrdProgID As String = ""
            If myCheckStatus <> 0 Then
                Dim myr As Long = GetID("SYSID", "s3ORDERPROGRESS", "oORDER=" & myCheckStatus.ToString, myDad)
                myOrdProgID = myr.ToString
                'check if partdesp to partdesp
                If myOrdProgID = s3GBCode.cnstDESPATCHED Then
                    If CondRecordCount(myDad, "s3ORDERDETAIL", "ISNULL(sDETPROG,0) <> " & s3GBCode.cnstDESPATCHED & " AND sORDERID=" & myOrderNo.ToString) > 0 Then
                        myOrdProgID = s3GBCode.cnstPARTDESP
                    End If
                End If
                UpdateData("s3ORDERS", "ORDPROGRESS", myOrdProgID, "SYSID=" & myOrderNo.ToString)
                myStatus = GetText("oCODE", "s3ORDERPROGRESS", "SYSID=" & myOrdProgID, myDad)
            Else
                myStatus = "No Status"
            End If

            If myStatus = "PICK" Then
                myPFore = Color.White
                myPBack = Color.Red
            End If
            If myStatus = "ASMBLY" Then
                myPFore = Color.White
                myPBack = Color.Orange
            End If
            If myStatus = "PACK" Then
                myPFore = Color.White
                myPBack = Color.LimeGreen
            End If

            If myStatus = "No Status" Then
                myPFore = Color.Red
                myPBack = Color.MistyRose
            End If

            Try
                lviewFactOrders.Items(myFactOrdIndex).ForeColor = myPFore
                lviewFactOrders.Items(myFactOrdIndex).BackColor = myPBack
            Catch
            End Try

            Call GetOrdDetail(myOrderNo)
            ' The message appears after the reload, so the user sees the status that was already
            ' stored.
            s3GBCode.cMsgBoxOK("Ok", "This Item's Status has already been changed. The list has been updated with the new Item Status.", "Change Item Status", False, False)

        End If
        ' Runs after either branch, but not after the failed update that exits early.
        Call CalcAssembledUnits()

    End Sub
    ''' <summary>
    ''' Each tick reloads the item list through GetOrderItems(True).
    ''' </summary>
    Private Sub tRefreshItems_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRefreshItems.Tick
        Call GetOrderItems(True)
    End Sub
    ''' <summary>
    ''' Column 16 chooses the layout: "XXX" prints a worktop label, and any other value prints a
    ''' standard barcode label. Each page is drawn by the matching PrintDocumentOnPrintPageFromDLL
    ''' handler.
    ''' </summary>
    Private Sub cmsItemPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsItemPrint.Click
        tRefreshItems.Enabled = False
        Dim PrintDialog1 As New PrintDialog
        If Not lviewItems.SelectedItems(0).SubItems(16).Text = "XXX" Then
            Dim pd As New Printing.PrintDocument
            pd.DocumentName = "Printing a Barcode"
            ' The paper size comes from the default printer settings of a PrintDialog that is
            ' never shown.
            pd.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
            Dim myID As Short = lviewItems.SelectedItems(0).Index
            AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label
            Try
                ' When cnstLBLPRINTER is empty, the document prints to the default printer.
                If Not cnstLBLPRINTER = "" Then
                    pd.PrinterSettings.PrinterName = cnstLBLPRINTER
                    pd.Print()
                Else
                    pd.Print()
                End If

            Catch ex As Exception
                ' A failed print is tried once more with the same settings; a message appears only
                ' if that second attempt also fails.
                Try
                    pd.Print()
                Catch
                    s3GBCode.cMsgBoxOK("Ok", "The label could not be printed.", "Print Label", False, False)
                End Try

            End Try
        Else
            ' myPrintDown and myPrintMorePages are reset before printing, so each worktop job
            ' starts from the same values.
            myPrintDown = 2
            myPrintMorePages = False
            Dim pd2 As New Printing.PrintDocument
            pd2.DocumentName = "Worktop Label"
            pd2.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
            AddHandler pd2.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_WorkTopLabel
            Try
                If Not cnstLBLPRINTER = "" Then
                    pd2.PrinterSettings.PrinterName = cnstLBLPRINTER
                    pd2.Print()
                Else
                    pd2.Print()
                End If

            Catch ex As Exception
                Try
                    pd2.Print()
                Catch
                    s3GBCode.cMsgBoxOK("Ok", "The label could not be printed.", "Print Label", False, False)
                End Try
            End Try

        End If


        tRefreshItems.Enabled = True
    End Sub
    ''' <summary>
    ''' Prints a barcode label for every item whose column 18 is empty. Each such item is made the
    ''' only selection just before its document prints.
    ''' </summary>
    Private Sub cmsAllItemsPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsAllItemsPrint.Click
        tRefreshItems.Enabled = False
        Dim myPQ As Short = 0
        Dim myC As ListViewItem
        Dim myFID As Long = 0
        Dim PrintDialog1 As New PrintDialog
        For Each myC In lviewItems.Items
            Try
                ' The selection is cleared on every pass, even for skipped items. After the loop,
                ' the last item stays selected only if it was eligible.
                lviewItems.SelectedItems.Clear()
                If myC.SubItems(18).Text = "" Then
                    myC.Selected = True
                    Dim pd As New Printing.PrintDocument
                    pd.DocumentName = "Printing all Barcodes"
                    pd.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
                    AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label
                    ' A failed print is retried once. If the retry fails too, the outer Catch
                    ' swallows the error and the loop moves to the next item without a message.
                    Try
                        If Not cnstLBLPRINTER = "" Then
                            pd.PrinterSettings.PrinterName = cnstLBLPRINTER
                            pd.Print()
                        Else
                            pd.Print()
                        End If

                    Catch ex As Exception
                        pd.Print()
                    End Try
                End If

            Catch

            End Try
        Next
        ' Re-enabled only after every item has been tried, so GetOrderItems is not triggered by
        ' the timer during the batch.
        tRefreshItems.Enabled = True
    End Sub
#End Region

End Class
