' Drives the items tab of a sales order form: it loads a chosen order line into the edit controls,
' validates those controls, and adds items. Double-clicking a line copies its columns into the
' text and combo boxes. It also keeps the line's original quantity, price, type and worktop sizes
' in the myOld fields, and queries the stock tables for product type and sold-by mode. The sold-by
' mode decides which worktop inputs appear. Adding an item checks user access and expands phantom
' pack types into single-unit lines. It then logs the change, resets the inputs and, when
' PlanitItemErrors is set, reloads the order items and their errors.
Option Explicit On 

Imports BellerophonClasses
Imports BellerophonTranslations
Imports ADODB


Partial Public Class frmSalesNew

    Inherits System.Windows.Forms.Form

#Region " Declarations "

    ''' <summary>
    ''' When True, btnAddItem_Click writes a change record naming the added item code.
    ''' </summary>
    Dim bRecChanges As Boolean

#Region " Orders Items Declarations "

    ''' <summary>
    ''' Values of the line as it was loaded by lviewItems_DoubleClick, taken before the user edits
    ''' anything.
    ''' </summary>
    Dim myOldDiscPrice As Double
    Dim myOldItemType As String
    Dim myOldListPrice As Double
    Dim myOldQty As Integer
    Dim myOldWtopLen As Double
    Dim myOldWtopDepth As Double

    ''' <summary>
    ''' When True, adding an item is followed by GetOrderItems and GetItemErrors.
    ''' </summary>
    Dim PlanitItemErrors As Boolean
    ''' <summary>
    ''' Handle IDs read from columns 14 and 20 of the selected line, or 0 when those columns are
    ''' empty.
    ''' </summary>
    Dim iItemHandleID As Long
    Dim iItemDrawerHandleID As Long

    ''' <summary>
    ''' Comma-separated item type codes; an item whose type code is in this list is added as
    ''' separate single-quantity lines.
    ''' </summary>
    Dim myPhantomItemTypes As String

#End Region

#End Region

#Region " Controls "

    ''' <summary>
    ''' Decorative-end handing; CheckItemForErrors requires it whenever a decorative end is entered.
    ''' </summary>
    Friend WithEvents cboxItemDecHand As System.Windows.Forms.ComboBox

#End Region

#Region " Items Tab Code "

    ''' <summary>
    ''' Does nothing while the order is locked. Column positions are fixed: 0 stock ID, 1 qty, 2
    ''' code, 3 to 9 descriptions and handing, 10 worktop length, 12 to 14 and 20 IDs, 18 price key,
    ''' 19 drawer handle, 21 worktop depth.
    ''' </summary>
    Private Sub lviewItems_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewItems.DoubleClick

        If bOrderLocked = False Then
            ' Lines drawn in red only load quantity and code, leaving every other field as it was.
            If lviewItems.SelectedItems(0).ForeColor <> Color.Red Then
                lblSTOCKID.Text = lviewItems.SelectedItems(0).SubItems(0).Text
                txtQty.Text = lviewItems.SelectedItems(0).SubItems(1).Text
                myOldQty = CInt(txtQty.Text)
                txtItem.Text = lviewItems.SelectedItems(0).SubItems(2).Text
                txtItemDesc.Text = lviewItems.SelectedItems(0).SubItems(3).Text
                txtItemRange.Text = lviewItems.SelectedItems(0).SubItems(4).Text
                txtItemCarcass.Text = lviewItems.SelectedItems(0).SubItems(5).Text
                txtItemHandle.Text = lviewItems.SelectedItems(0).SubItems(6).Text
                txtItemDrawerHandle.Text = lviewItems.SelectedItems(0).SubItems(19).Text
                cboxItemHanding.Text = lviewItems.SelectedItems(0).SubItems(7).Text
                cboxItemDecEnd.Text = lviewItems.SelectedItems(0).SubItems(8).Text
                cboxItemDecHand.Text = lviewItems.SelectedItems(0).SubItems(9).Text
                ' Empty ID columns become 0 rather than being passed to CLng, which would throw on
                ' an empty string.
                If lviewItems.SelectedItems(0).SubItems(12).Text <> "" Then
                    iItemRangeID = CLng(lviewItems.SelectedItems(0).SubItems(12).Text)
                Else
                    iItemRangeID = 0
                End If
                If lviewItems.SelectedItems(0).SubItems(13).Text <> "" Then
                    iItemCarcassID = CLng(lviewItems.SelectedItems(0).SubItems(13).Text)
                Else
                    iItemCarcassID = 0
                End If
                If lviewItems.SelectedItems(0).SubItems(14).Text <> "" Then
                    iItemHandleID = CLng(lviewItems.SelectedItems(0).SubItems(14).Text)
                Else
                    iItemHandleID = 0
                End If
                If lviewItems.SelectedItems(0).SubItems(20).Text <> "" Then
                    iItemDrawerHandleID = CLng(lviewItems.SelectedItems(0).SubItems(20).Text)
                Else
                    iItemDrawerHandleID = 0
                End If

                Dim myItemType As String = ""

                ' Same stock ID queried twice: once for the type description shown to the user,
                ' once for the type code used by the checks.
                myItemType = GetProdType(lviewItems.SelectedItems(0).SubItems(0).Text, "PRODTYPE")
                txtItemType.Text = myItemType
                lblITEMTYPEID.Text = GetProdType(lviewItems.SelectedItems(0).SubItems(0).Text, "TYPE")

                Try
                    ' Assumes lvItemsPrice rows line up by index with lviewItems. A missing row or
                    ' an unconvertible price throws and falls back to the key search in the catch.
                    Me.lblListPrice.Text = Me.lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(11).Text
                    Me.myOldDiscPrice = CDbl(lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(12).Text)
                Catch ex As Exception

                    Dim mylvItemsPrice As ListViewItem = Nothing
                    ' Every matching price row gets selected and the last match sets the price;
                    ' with no match the list price is left at 0.
                    Me.lblListPrice.Text = "0"
                    Me.myOldDiscPrice = 0
                    For Each mylvItemsPrice In Me.lvItemsPrice.Items
                        If lviewItems.SelectedItems(0).SubItems(18).Text = mylvItemsPrice.SubItems(13).Text Then
                            Me.lblListPrice.Text = mylvItemsPrice.SubItems(11).Text
                            Me.myOldDiscPrice = CDbl(mylvItemsPrice.SubItems(12).Text)
                            mylvItemsPrice.Selected = True
                        End If
                    Next

                End Try

                myOldItemType = lblITEMTYPEID.Text
                ' Taken from the label, so it is the indexed price, the matched fallback price or
                ' "0".
                myOldListPrice = CDbl(lblListPrice.Text)

                ' For worktops, sold-by "L" shows length only and forces depth to "0", and "A"
                ' shows both. Any other sold-by value leaves visibility untouched. Non-worktops
                ' hide and zero both boxes, so the worktop checks, which test visibility, skip
                ' them.
                If txtItemType.Text = "WORKTOPS" Then
                    If getItemSoldBy(lblSTOCKID.Text) = "L" Then
                        lblWtopLen.Visible = True
                        txtWtopLen.Visible = True
                        lblWtopDepth.Visible = False
                        txtWtopDepth.Visible = False
                        txtWtopDepth.Text = "0"
                        txtWtopLen.Text = lviewItems.SelectedItems(0).SubItems(10).Text
                        myOldWtopLen = CDbl(txtWtopLen.Text)
                    End If
                    If getItemSoldBy(lblSTOCKID.Text) = "A" Then
                        lblWtopLen.Visible = True
                        txtWtopLen.Visible = True
                        lblWtopDepth.Visible = True
                        txtWtopDepth.Visible = True
                        txtWtopLen.Text = lviewItems.SelectedItems(0).SubItems(10).Text
                        myOldWtopLen = CDbl(txtWtopLen.Text)
                        txtWtopDepth.Text = lviewItems.SelectedItems(0).SubItems(21).Text
                        myOldWtopDepth = CDbl(txtWtopDepth.Text)
                    End If
                Else
                    lblWtopLen.Visible = False
                    txtWtopLen.Visible = False
                    lblWtopDepth.Visible = False
                    txtWtopDepth.Visible = False
                    txtWtopLen.Text = "0"
                    txtWtopDepth.Text = "0"
                End If

                txtItemNotes.Text = GetItemNotes()

                ' Both buttons are enabled whichever branch loaded the line.
                btnAddItem.Enabled = True
                btnUpdateItem.Enabled = True
            Else

                txtQty.Text = lviewItems.SelectedItems(0).SubItems(1).Text
                myOldQty = CInt(txtQty.Text)
                txtItem.Text = lviewItems.SelectedItems(0).SubItems(2).Text
                btnAddItem.Enabled = True
                btnUpdateItem.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the sSOLDBY value for a stock ID. Any exception, such as a non-numeric ID or a
    ''' failed read, is swallowed and gives an empty string, so neither worktop branch runs.
    ''' </summary>
    Private Function getItemSoldBy(ByVal sysid As String) As String

        Dim sSoldBy As String = ""

        Try
            ' CLng makes the ID numeric before it is concatenated into the filter; "123" gives
            ' s3STOCKDESCRIPTION.sSTOCKID=123.
            Dim myRst As Recordset = GetData("s3STOCKDESCRIPTION", "sSOLDBY", "s3STOCKDESCRIPTION.sSTOCKID=" & CLng(sysid))
            myRst.MoveFirst()
            sSoldBy = s3GBCode.FixNull(myRst.Fields("sSOLDBY").Value)
            myRst.Close()
        Catch ex As Exception

        End Try

        Return sSoldBy

    End Function

    ''' <summary>
    ''' myField picks the column alias to return: CODE, PRODTYPE (type description) or TYPE (type
    ''' code). The left outer join keeps stock rows that have no type; their nulls go through
    ''' FixNull. Errors are not caught here, so a non-numeric ID throws from CLng to the caller.
    ''' </summary>
    Private Function GetProdType(ByVal myStockID As String, ByVal myField As String) As String

        GetProdType = ""

        Dim myStockInfo As Recordset
        Dim mySQL As String = ""
        myStockInfo = New Recordset

        mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS CODE,s3STOCKTYPES.sTYPEDESC AS PRODTYPE,s3STOCKTYPES.sTYPECODE AS TYPE FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE s3STOCKDESCRIPTION.sSTOCKID=" & CLng(myStockID)

        myStockInfo.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' With no matching stock row the function keeps its initial empty string.
        If myStockInfo.RecordCount > 0 Then
            GetProdType = s3GBCode.FixNull(myStockInfo.Fields(myField).Value)
        End If

        myStockInfo.Close()

    End Function

    Private Sub txtItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.LostFocus

        If bOrderLocked = False Then
            ' Re-validates the code only after it was edited and only when it is not blank.
            If CodeTextChanged = True Then
                If txtItem.Text = "" Then Exit Sub
                CheckCodeExists(txtItem.Text, txtItemRange.Text, txtItemCarcass.Text, True, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a check fails. Blocks run in a fixed order and each runs only while no
    ''' error is found, so only the first problem is reported. For example, an empty qty and an
    ''' empty code show just the qty message.
    ''' </summary>
    Private Function CheckItemForErrors() As Boolean

        CheckItemForErrors = False

        If CheckItemForErrors = False Then
            'Qty
            If Trim(Me.txtQty.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Qty.", "Item Error", False, False)
                Me.txtQty.Focus()
                CheckItemForErrors = True
            End If
        End If

        If CheckItemForErrors = False Then
            'Code
            If Trim(Me.txtItem.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Code.", "Item Error", False, False)
                txtItem.Focus()
                CheckItemForErrors = True
            End If
        End If

        If CheckItemForErrors = False Then

            'Range
            If Trim(Me.txtItemRange.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Range.", "Item Error", False, False)
                txtItemRange.Focus()
                CheckItemForErrors = True
            End If

        End If

        If CheckItemForErrors = False Then

            'carcass
            If Trim(Me.txtItemCarcass.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Carcass.", "Item Error", False, False)
                txtItemCarcass.Focus()
                CheckItemForErrors = True
            End If

        End If

        If CheckItemForErrors = False Then
            ' Type code "14" gets the worktop checks, applied only to boxes made visible by the
            ' double-click.
            If lblITEMTYPEID.Text = "14" Then
                If txtWtopLen.Visible = True Then
                    If txtWtopLen.Text = "0" Or txtWtopLen.Text = "" Then
                        s3GBCode.cMsgBoxOK("Ok", "Item must have a Length in metres.", "Item Error", False, False)
                        txtWtopLen.Focus()
                        CheckItemForErrors = True
                    End If
                    ' Val reads the leading number, so "4.2" gives 4.2 and fails. Text that is not
                    ' numeric reads as 0 and passes this limit.
                    If Val(txtWtopLen.Text) > 4.1 Then
                        CheckItemForErrors = True
                        s3GBCode.cMsgBoxOK("Ok", "You cannot order a Worktop Length of more than 4.1 metres.", "Item Error", False, False)
                        txtWtopLen.Focus()
                        CheckItemForErrors = True
                    End If
                End If
            End If
        End If

        If CheckItemForErrors = False Then
            If lblITEMTYPEID.Text = "14" Then
                If txtWtopDepth.Visible = True Then
                    If txtWtopDepth.Text = "0" Or txtWtopDepth.Text = "" Then
                        s3GBCode.cMsgBoxOK("Ok", "Item must have a Depth in metres.", "Item Error", False, False)
                        txtWtopDepth.Focus()
                        CheckItemForErrors = True
                    End If
                End If
            End If
        End If

        If CheckItemForErrors = False Then
            ' A decorative end typed freely must match one of the combo's listed items. An empty
            ' value is allowed.
            If Me.cboxItemDecEnd.Text <> "" Then
                If cboxItemDecEnd.Items.Contains(cboxItemDecEnd.Text) = False Then
                    CheckItemForErrors = True
                    s3GBCode.cMsgBoxOK("Ok", "The Decorative End is not valid for this item.", "Item Error", False, False)
                End If
            End If
        End If

        ' Entering a decorative end makes decorative handing mandatory.
        If CheckItemForErrors = False Then
            If Me.cboxItemDecEnd.Text <> "" Then
                If Trim(cboxItemDecHand.Text) = "" Then
                    CheckItemForErrors = True
                    s3GBCode.cMsgBoxOK("Ok", "You have choosen a Decorative End for the Item and therefore you Must Choose a handing option.", "Item Error", False, False)
                End If
            End If
        End If

        If CheckItemForErrors = False Then
            If Trim(cboxItemHanding.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have Handing associated with it. If there's no Handing specified then use 'U' for Undrilled.", "Item Error", False, False)
                cboxItemHanding.Focus()
                CheckItemForErrors = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns early when the access check fails for this button and user. Any exception in the
    ''' sequence below stops the remaining steps and shows one generic error.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click

        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString(), False) = False Then
            Exit Sub
        End If

        Try
            'check if the the added item type is defined as phantom pack in the system administration form

            Dim mySplit(0) As Char
            mySplit(0) = ","

            ' The list may be empty or contain empty entries; the type code only counts as phantom
            ' when CompareSplitString matches it.
            Dim myPhantomItemTypeSplit() As String = myPhantomItemTypes.Split(mySplit, StringSplitOptions.None)

            If s3GBCode.CompareSplitString(myPhantomItemTypeSplit, Me.lblITEMTYPEID.Text) = True Then
                Dim myCount As Int16 = 0

                ' A quantity of 3 adds three lines of quantity 1. A non-numeric quantity, or one
                ' beyond the Int16 range, throws from CShort and reaches the catch.
                Dim myPhantomQty As Int16 = CShort(Me.txtQty.Text)
                Me.txtQty.Text = 1

                For myCount = 1 To myPhantomQty 'add each item individually
                    AddItem(True)
                Next

            Else
                AddItem(True)
            End If

            UpdateUserModified()
            GetUserUpdateInfo()

            ' Written before ClearItemInfo, so the message takes the item code as entered.
            If bRecChanges = True Then
                RecChange("Added a New Item '" & Me.txtItem.Text & "'.")
            End If

            ClearItemInfo()

            ' PerformClick runs these buttons' click handlers to restore default range and colour
            ' after each add.
            Me.btnUseDefRange.PerformClick()
            Me.btnUseDefCol.PerformClick()

            bItemsAmended = True

            ' Refreshing the items and errors only happens when item errors are being tracked.
            If PlanitItemErrors = True Then
                GetOrderItems()
                GetItemErrors()
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the Item.", "Error", False, False)
        End Try

    End Sub

#End Region

End Class
