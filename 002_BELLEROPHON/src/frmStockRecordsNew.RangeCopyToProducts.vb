' Copies or removes range costing links between stock products and the ranges ticked in a popup
' grid, and handles the ribbon buttons for range list pricing. CopyRangesToProds builds a filtered
' product query, then for each product and each ticked range calls AddRangeInfoToProd (guarded by
' CheckRangeExists) or DeleteRangeInfoFromProd, and returns a comma-separated list of affected
' product codes; in test mode it only lists the codes. AddRangeInfoToProd writes a costing row
' and, for made-in products, supplier rows keyed to that costing SYSID, and calls
' DeleteRangeInfoFromProd to remove partial rows when a step fails. The ActiveFilterString of
' grdViewRangesPopup is shared state: methods narrow it to ticked rows while reading them and
' clear it afterwards. The price buttons check permission, validate the inputs in order and ask
' for confirmation before calling LiftCost or LiftCost2.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sTypes and sSubTypes are placed inside IN (...) unchanged, so callers pass an already quoted
    ''' list such as 'A','B'. The result is product codes joined by commas, e.g. "P1,P2". A
    ''' sCopyType other than PRODTYPE or MATTYPE leaves sOpt1 empty, so the WHERE clause is left
    ''' empty or begins with AND; the query then fails to open and the error message branch runs.
    ''' </summary>
    Private Function CopyRangesToProds(ByVal sCopyType As String, ByVal sTypes As String, ByVal bTestOnly As Boolean, ByVal sMadeinOpt As String, ByVal bDelProds As Boolean, ByVal sSubTypes As String) As String
        Dim sOLIST As String = ""
        Dim sList As String = ""
        Dim sOpt1 As String = ""
        Dim rsProds As New ADODB.Recordset
        Dim cmdProds As New OleDbCommand
        Dim bErr As Boolean = False
        Dim sListPrice As String = ""
        Dim iCount As Integer = 0
        Dim sFilCode As String = ""
        Dim sMadeIn As String = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Restricts the view to ticked ranges, so RowCount and the row indexes used below cover
        ' only those rows.
        grdViewRangesPopup.ActiveFilterString = "Check = 'True'"

        If sCopyType = "PRODTYPE" Then
            sOpt1 = "(s3STOCKTYPES.sTYPECODE IN (" & sTypes & ")) "
            If sSubTypes <> "" Then sOpt1 &= " AND (agSTOCKSUBTYPES.sCODE IN (" & sSubTypes & ")) "
        End If

        If sCopyType = "MATTYPE" Then
            sOpt1 = "(s3MATERIALTYPE.sTYPE IN (" & sTypes & ")) "
        End If

        ' Single quotes are doubled so a code such as AB'1 stays inside the LIKE literal; the
        ' filter matches the text anywhere in sOURCODE.
        If Trim(rbRangeProdCode.EditValue) <> "" Then
            sFilCode = " AND (s3STOCKDESCRIPTION.sOURCODE LIKE '%" + Replace(CStr(rbRangeProdCode.EditValue), "'", "''") + "%')"
        End If

        ' Any value other than MADEIN or BOUGHTIN leaves sMadeIn empty, which behaves the same as
        ' BOTH.
        Select Case sMadeinOpt
            Case "MADEIN"
                sMadeIn = " AND (s3STOCKDESCRIPTION.sMADEIN='True') "
            Case "BOUGHTIN"
                sMadeIn = " AND (s3STOCKDESCRIPTION.sMADEIN='False') "
            Case "BOTH"
                sMadeIn = ""
        End Select

        ' The outer joins keep each description row even with no subtype, structure or stock type;
        ' a product yields one row per matching structure row.
        sList = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3MATERIALTYPE.sTYPE AS MATTYPE, "
        sList &= "s3STOCKTYPES.sTYPECODE AS PRODTYPE, s3STOCKDESCRIPTION.sPUBLISH, s3STOCKDESCRIPTION.sMADEIN, agSTOCKSUBTYPES.sCODE "
        sList &= "FROM agSTOCKSUBTYPES RIGHT OUTER JOIN "
        sList &= "s3STOCKDESCRIPTION ON agSTOCKSUBTYPES.SYSSTOCKSUBTYPES = s3STOCKDESCRIPTION.SYSSTOCKSUBTYPES LEFT OUTER JOIN "
        sList &= "s3MATERIALTYPE RIGHT OUTER JOIN "
        sList &= "s3STOCKSTRUCTURE ON s3MATERIALTYPE.SYSID = s3STOCKSTRUCTURE.sMATERIALTYPE ON "
        sList &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        sList &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
        sList &= "WHERE " & sOpt1 & sFilCode & sMadeIn

        Try
            ' A keyset cursor is used so RecordCount is known before the loop, where ADO's
            ' forward-only cursors report -1. Any failure to open, including a malformed WHERE
            ' clause, only sets bErr.
            rsProds.Open(sList, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Catch ex As Exception
            bErr = True
        End Try

        If bTestOnly = False Then
            If bErr = False Then
                If rsProds.RecordCount > 0 Then

                    ' The bar runs from 0 to RecordCount - 1 and moves one step per product, e.g.
                    ' 10 products give a range of 0 to 9.
                    repForPbRangeCopy.Maximum = rsProds.RecordCount - 1
                    repForPbRangeCopy.Minimum = 0
                    pbRangeCopy.EditValue = repForPbRangeCopy.Minimum
                    repForPbRangeCopy.Step = 1

                    While rsProds.EOF = False
                        ' The ticked-rows filter is set again before each product, so the inner
                        ' loop only ever walks ticked ranges.
                        grdViewRangesPopup.ActiveFilterString = "Check = True"

                        For iCount = 0 To grdViewRangesPopup.RowCount - 1
                            Dim myRange As String = grdViewRangesPopup.GetRowCellValue(iCount, "RANGE")
                            ' The range is resolved by name; an ID of 0 or less means no match and
                            ' that grid row is skipped.
                            Dim iRangeID As Integer = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & Replace(myRange, "'", "''") & "'", myDad)

                            If iRangeID > 0 Then
                                If bDelProds = False Then
                                    ' A range is only added where the product has no costing row
                                    ' for it yet. The check is repeated after the add because
                                    ' AddRangeInfoToProd reports failures itself rather than
                                    ' raising them, so the code is listed only when the row really
                                    ' exists.
                                    If CheckRangeExists(rsProds("sSTOCKID").Value.ToString, iRangeID) = False Then
                                        sListPrice = FixNull(grdViewRangesPopup.GetRowCellValue(iCount, "List Price"))
                                        ' An empty list price becomes 0 because the value goes
                                        ' unquoted into the INSERT and must be numeric text.
                                        If sListPrice = "" Then sListPrice = "0"
                                        AddRangeInfoToProd(sListPrice, rsProds("sSTOCKID").Value.ToString, iRangeID, "0", rsProds("sMADEIN").Value, rsProds("sOURCODE").Value, rsProds("sSHORTDESC").Value)
                                        If CheckRangeExists(rsProds("sSTOCKID").Value.ToString, iRangeID) = True Then
                                            sOLIST &= rsProds("sOURCODE").Value.ToString & ","
                                        End If
                                    End If
                                Else
                                    ' Deletion lists the code for every ticked range whether or
                                    ' not a row existed, so two ticked ranges give "P1,P1," for
                                    ' one product.
                                    DeleteRangeInfoFromProd(rsProds("sSTOCKID").Value.ToString, iRangeID)
                                    sOLIST &= rsProds("sOURCODE").Value.ToString & ","
                                End If
                            End If
                        Next

                        ' Advances the progress bar once per product, after all ticked ranges have
                        ' been handled for it.
                        pbRangeCopy.EditValue += repForPbRangeCopy.Step
                        pbRangeCopy.Refresh()
                        rsProds.MoveNext()

                    End While
                End If
            Else
                cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            End If
        Else
            If bErr = True Then
                cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            Else
                ' Test mode only walks the recordset to collect codes; nothing is written to the
                ' database.
                While rsProds.EOF = False
                    sOLIST &= rsProds("sOURCODE").Value.ToString & ","
                    rsProds.MoveNext()
                End While
                cMsgBoxOK("Ok", "The options you have specified would affect " & rsProds.RecordCount.ToString & " products.  A list of the stock codes that would be effected has been copied to your clipboard.", "Information", False, False)
            End If
        End If

        ' Close is wrapped because a recordset that failed to open throws when closed.
        Try
            rsProds.Close()
        Catch ex As Exception
        End Try

        ' Drops the trailing comma, so "P1,P2," becomes "P1,P2"; an empty list stays empty.
        If sOLIST <> "" Then sOLIST = sOLIST.Substring(0, sOLIST.Length - 1)

        ' Clearing the filter shows all ranges in the popup again, ticked or not.
        grdViewRangesPopup.ActiveFilterString = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return sOLIST
    End Function

    ''' <summary>
    ''' The costing SYSID is read before any delete because s3STOCKSUPPLIERS rows are keyed by
    ''' sRANGECOSTID, not by stock and range, and cannot be found once the costing row is gone. The
    ''' four tables are cleared only when CheckRangeUsed returns an empty string. On an error the
    ''' message is shown and any deletes that already ran stay done.
    ''' </summary>
    Private Sub DeleteRangeInfoFromProd(ByVal myStockID As String, ByVal myRangeID As String)
        Dim cmdInsert As New OleDbCommand
        Dim myRangeSYSID As Long = 0
        Dim mySupp As String = ""


        Try
            ' Both IDs are concatenated unquoted, so they must be numeric text.
            myRangeSYSID = GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID, myDad)
            mySupp = CheckRangeUsed(myStockID, myRangeID, myRangeSYSID)

            If mySupp = "" Then
                cmdInsert.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()

                cmdInsert.CommandText = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & myStockID & " AND sRANGEID = " & myRangeID
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()

                cmdInsert.CommandText = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myRangeSYSID.ToString
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()

                cmdInsert.CommandText = "DELETE FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID = " & myRangeID
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()
            End If

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error removing range.", "Error", False, False)
        End Try

    End Sub

    Private Function CheckRangeUsed(ByVal myStockID As String, ByVal myRangeID As String, ByVal myRangeSYSID As String) As String

        Return ""
    End Function

    ''' <summary>
    ''' ExecuteScalar returns the first SYSID or Nothing when no row matches; Nothing compares equal
    ''' to 0 under late binding, so a missing row gives False, and so would a SYSID of 0.
    ''' </summary>
    Private Function CheckRangeExists(ByVal myStockID As String, ByVal myRangeID As String) As Boolean
        Dim bFound As Boolean = False
        Dim cmdExists As New OleDbCommand
        Dim myCmd1 As String = ""

        myCmd1 = "SELECT SYSID FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
        cmdExists.Connection = myDad.myOleConnection
        cmdExists.CommandText = myCmd1
        If cmdExists.ExecuteScalar() <> 0 Then bFound = True

        Return bFound
    End Function

    ''' <summary>
    ''' Writes a costing row whose SYSID comes from GetNewSeed, with myList and myLead inserted
    ''' unquoted as numbers. For made-in products it also adds a default supplier link, using the
    ''' supplier found by cnstDefCustCode, and a zero-cost supplier row tied back to the costing
    ''' row. Any failure shows a message and calls DeleteRangeInfoFromProd to remove rows already
    ''' written for this stock and range.
    ''' </summary>
    Private Sub AddRangeInfoToProd(ByVal myList As String, ByVal myStockID As String, ByVal myRangeID As String, ByVal myLead As String, ByVal bMadeIn As Boolean, ByVal myCode As String, ByVal myDesc As String)
        Dim myCmd1 As String = ""
        Dim cmdInsert As New OleDbCommand
        ' The seed is fetched outside the Try, so a failure here reaches the caller instead of the
        ' error message below.
        Dim myNewSeed As Long = GetNewSeed(myDad)
        Dim mySupp As Long
        Dim mySuppNewSeed As Long
        Dim myCostNewSeed As Long

        Try
            myCmd1 = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES ("
            myCmd1 &= myNewSeed.ToString & ","
            myCmd1 &= myList & ","
            myCmd1 &= myStockID & ","
            myCmd1 &= myRangeID & ","
            myCmd1 &= myLead & ")"

            cmdInsert.Connection = myDad.myOleConnection
            cmdInsert.CommandText = myCmd1
            cmdInsert.ExecuteScalar()

            If bMadeIn = True Then
                mySuppNewSeed = GetNewSeed(myDad).ToString
                mySupp = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", cnstDefCustCode)

                cmdInsert.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & mySuppNewSeed.ToString & "," & mySupp.ToString & "," & myRangeID & "," & myStockID & ",'True')"
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()

                myCostNewSeed = GetNewSeed(myDad).ToString
                ' sRANGECOSTID takes myNewSeed, the SYSID of the costing row inserted above;
                ' DeleteRangeInfoFromProd finds this row through that same ID. The cost date is
                ' written as MM/dd/yyyy text.
                cmdInsert.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sREQQTY) VALUES (" & myCostNewSeed.ToString & "," & mySupp.ToString & ",'" & CheckString(myCode) & "','" & CheckString(myDesc) & "',0,0,0,'" & Format(Now, "MM/dd/yyyy") & "'," & myNewSeed.ToString & ",1,1,1)"
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()
            End If

            ' add range level
            frmRanges.AddRangeLevels(myStockID, myRangeID)

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error adding range.", "Error", False, False)
            ' Removes whatever part of the costing, supplier and level rows was written before the
            ' failure.
            DeleteRangeInfoFromProd(myStockID, myRangeID)
        End Try
    End Sub

    ''' <summary>
    ''' The same button runs the colour check or the range check, depending on which details page is
    ''' selected; any other page does nothing.
    ''' </summary>
    Private Sub brRangeBtnTestFilter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeBtnTestFilter.ItemClick

        If rbPgDetails.SelectedPage.Name = rbColours.Name Then
            CopyColoursCheck(True, False)
        ElseIf rbPgDetails.SelectedPage.Name = rbRanges.Name Then
            CopyRangesCheck(True, False)
        End If

    End Sub
    ''' <summary>
    ''' Shows the two pricing groups and hides the copy groups 3 to 7.
    ''' </summary>
    Private Sub brRangeMenuPricingBtn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeMenuPricingBtn.ItemClick
        rbGrpRanges.Visible = True
        rbGrpRanges2.Visible = True

        rbGrpRanges3.Visible = False
        rbGrpRanges4.Visible = False
        rbGrpRanges5.Visible = False
        rbGrpRanges6.Visible = False
        rbGrpRanges7.Visible = False
    End Sub

    ''' <summary>
    ''' Multi-select is turned on only for the copy because SelectAll and CopyToClipboard act on the
    ''' selected rows; it is turned off again once the copy succeeds.
    ''' </summary>
    Private Sub btnRangeCopyResults_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRangeCopyResults.ItemClick
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            repForRangesCopyByFileGrid.View.OptionsSelection.MultiSelect = True
            repForRangesCopyByFileGrid.View.SelectAll()
            repForRangesCopyByFileGrid.View.CopyToClipboard()
            repForRangesCopyByFileGrid.View.OptionsSelection.MultiSelect = False
            cMsgBoxOK("Ok", "Details copied to clipboard.", "Information", False, False)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error copying the information to the clipboard.", "Error", False, False)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows only copy groups 3 and 7; groups 4 to 6 keep whatever visibility they already had.
    ''' </summary>
    Private Sub brRangeMenuCopyBtn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeMenuCopyBtn.ItemClick
        rbGrpRanges.Visible = False
        rbGrpRanges2.Visible = False

        rbGrpRanges3.Visible = True
        rbGrpRanges7.Visible = True


    End Sub

    Private Sub btnSelectCopyRanges_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectCopyRanges.ItemClick

    End Sub

    ''' <summary>
    ''' This and the next three handlers build the same caption: "Perc" gives e.g. "Change List By
    ''' 5%", while any other value puts the currency symbol before the amount.
    ''' </summary>
    Private Sub repForRadioGroupCosting_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForRadioGroupCosting.EditValueChanged
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub

    Private Sub brRRdGrp_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brRRdGrp.EditValueChanged
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub

    Private Sub brRRdGrp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRRdGrp.ItemClick
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub

    ''' <summary>
    ''' This handler runs before the new value is committed, so it builds the caption from the
    ''' values read at that moment.
    ''' </summary>
    Private Sub repForRadioGroupCosting_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles repForRadioGroupCosting.EditValueChanging
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure sets the message shown, e.g. a zero amount is
    ''' reported before an empty range selection. Lift maps to "+" and Drop to "-" for LiftCost;
    ''' cMsgBox returning 1 means the first button, Yes, was chosen.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnListByPerc.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "brBtnListByPerc", myDad.UserId.ToString, False, False) = True Then
            Dim sType As String = ""
            Dim bErr As Boolean = False
            Dim sErr As String = ""

            If bErr = False Then
                If brRangesPriceChange2.EditValue = 0 Then bErr = True : sErr = "You must set the value to change the price by, it is currently 0."
            End If

            If bErr = False Then
                ' The ticked filter is applied only to count selected ranges and is cleared at
                ' once, so the grid is left unfiltered.
                grdViewRangesPopup.ActiveFilterString = "Check = True"
                If grdViewRangesPopup.RowCount < 1 Then bErr = True : sErr = "You must select at least one range before you can change the List Price."
                grdViewRangesPopup.ActiveFilterString = ""
            End If

            If bErr = False Then
                If brRGCosting.EditValue = "" Then bErr = True : sErr = "You haven't stated if you wish to raise or drop the list price."
            End If

            If bErr = False Then
                If brRGCosting.EditValue = "Lift" Then
                    sType = "lift"
                ElseIf brRGCosting.EditValue = "Drop" Then
                    sType = "drop"
                End If

                If cMsgBox("Yes", "No", "Are you sure you want to " & sType & " the List Price of all the Selected Ranges?", "Confirm Price Change", False, False) = 1 Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    If brRGCosting.EditValue = "Lift" Then
                        LiftCost("sLISTPRICE", "+")
                        frmRanges.updatePage(recordID)
                    End If

                    If brRGCosting.EditValue = "Drop" Then
                        LiftCost("sLISTPRICE", "-")
                        frmRanges.updatePage(recordID)
                    End If

                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen.", "Price Change Complete", False, False)
                End If

                ' The page is refreshed whether or not the change was confirmed.
                frmRanges.updatePage(recordID)
            Else
                cMsgBoxOK("Ok", sErr, "Error", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the focused row from the lookup view.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnRemRange.ItemClick
        RepositoryItemGridLookUpEdit1View.DeleteRow(RepositoryItemGridLookUpEdit1View.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Changes list prices for the stock type of the current record, using myRangesCollection as
    ''' the range selection instead of the ticked rows in the popup grid. Validation follows the
    ''' same first-failure order as the list-price button.
    ''' </summary>
    Private Sub brBtnChangeAllProd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnChangeAllProd.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "brBtnChangeAllProd", myDad.UserId.ToString, False, False) = True Then
            Dim bErr As Boolean = False
            Dim sErr As String = ""

            If bErr = False Then
                If myRangesCollection.Count() < 1 Then bErr = True : sErr = "You must select at least one range before you can change the List Price."
            End If

            If bErr = False Then
                If brRangesPriceChange2.EditValue = 0 Then bErr = True : sErr = "You must set the decimal percentage box to a value."
            End If

            If bErr = False Then
                If brRGCosting.EditValue = "" Then bErr = True : sErr = "You haven't stated if you wish to raise or drop the list price."
            End If

            If bErr = False Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                Dim cmdTmp As New OleDbCommand
                Dim sName As String = ""
                Dim iType As Integer = 0

                'get prodtype id to select prodtype name and product type id
                cmdTmp.Connection = myDad.myOleConnection
                ' The stock type ID is passed to LiftCost2, and the second query reads that type's
                ' description only for the confirmation and completion text.
                cmdTmp.CommandText = "SELECT SSTOCKTYPE FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & recordID
                iType = FixNullInt(cmdTmp.ExecuteScalar)

                cmdTmp.CommandText = "SELECT STYPEDESC FROM S3STOCKTYPES WHERE SYSID = (SELECT SSTOCKTYPE FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & recordID & ")"
                sName = FixNull(cmdTmp.ExecuteScalar)

                If cMsgBox("Yes", "No", "Are you sure you want to Change the List Price of all the Selected Ranges for " & sName, "Confirm Price Change", False, False) = 1 Then
                    If brRGCosting.EditValue = "Lift" Then LiftCost2("sLISTPRICE", "+", iType)
                    If brRGCosting.EditValue = "Drop" Then LiftCost2("sLISTPRICE", "-", iType)
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen for " & sName & ".", "Price Change Complete", False, False)
                End If
            Else
                cMsgBoxOK("Ok", sErr, "Error", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing binds an empty Collection as the lookup's data source.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnClear.ItemClick
        Dim myCol As New Collection
        RepositoryItemGridLookUpEdit1.DataSource = myCol
    End Sub

    Private Sub RepositoryItemGridLookUpEdit1View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEdit1View.Click
        Dim dr As DataRow = RepositoryItemGridLookUpEdit1View.GetDataRow(RepositoryItemGridLookUpEdit1View.FocusedRowHandle)

    End Sub
End Class
