' Handles a stock item's ranges, suppliers and price lifts, and creates new stock codes. Ranges
' chosen in a database picker are copied into lvRangeSel; the list-price buttons then check the
' percentage box and that list before calling LiftCost or LiftCost2 and refreshing through
' UpdateRANGES. Linking a supplier inserts an s3STOCKSUPPS row keyed by the current stock
' (iStockSYSCODE), the picked supplier and the range selected in lvRanges. The supplier and price
' actions first require SaveChanges to return True. Adding an item checks the code is unused,
' inserts an s3STOCKMASTER row, then makes that row the current record.
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region "Code Created to Fix:"
    ''' <summary>
    ''' Looks for a focused ListView on the selected tab of tcStock, then, only if none is found
    ''' there, on the selected tab of tcTools. On each tab it checks direct children, the children
    ''' of any Panel and the children of both halves of any SplitContainer. A later match overwrites
    ''' an earlier one, and Nothing is returned when no ListView there has focus.
    ''' </summary>
    Private Function GetFocusedListView() As ListView
        Dim myLV As ListView = Nothing
        Dim myC As Short = 0

        For Each C As Control In tcStock.SelectedTab.Controls
            If TypeOf C Is ListView Then
                If C.Focused Then
                    myLV = C
                End If
            End If

            ' Panels are searched one level deep only, so a ListView inside a further container
            ' within the Panel is not found.
            If TypeOf C Is Panel Then
                For Each D As Control In C.Controls
                    If TypeOf D Is ListView Then
                        If D.Focused Then
                            myLV = D
                        End If
                    End If
                Next D
            End If

            If TypeOf C Is SplitContainer Then
                Dim mySplit As SplitContainer = C
                For Each D As Control In mySplit.Panel1.Controls
                    If TypeOf D Is ListView Then
                        If D.Focused Then
                            myLV = D
                        End If
                    End If
                Next D
                For Each D As Control In mySplit.Panel2.Controls
                    If TypeOf D Is ListView Then
                        If D.Focused Then
                            myLV = D
                        End If
                    End If
                Next D
            End If
        Next C

        'Tool Tab
        If myLV Is Nothing Then
            ' The tools tab is searched only when the stock tab gave no match, so a focused list
            ' on the stock tab wins.
            For Each C As Control In tcTools.SelectedTab.Controls
                If TypeOf C Is ListView Then
                    If C.Focused Then
                        myLV = C
                    End If
                End If

                If TypeOf C Is Panel Then
                    For Each D As Control In C.Controls
                        If TypeOf D Is ListView Then
                            If D.Focused Then
                                myLV = D
                            End If
                        End If
                    Next D
                End If

                If TypeOf C Is SplitContainer Then
                    Dim mySplit As SplitContainer = C
                    For Each D As Control In mySplit.Panel1.Controls
                        If TypeOf D Is ListView Then
                            If D.Focused Then
                                myLV = D
                            End If
                        End If
                    Next D
                    For Each D As Control In mySplit.Panel2.Controls
                        If TypeOf D Is ListView Then
                            If D.Focused Then
                                myLV = D
                            End If
                        End If
                    Next D
                End If
            Next C
        End If

        GetFocusedListView = myLV

    End Function
#End Region

    ''' <summary>
    ''' ItemCheck is raised before the item's Checked property changes, so e.NewValue gives the
    ''' state being set; unchecking puts back the list's own background colour.
    ''' </summary>
    Private Sub lvBOM_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvBOM.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvBOM.Items(e.Index).BackColor = myHighLightColor
        Else
            lvBOM.Items(e.Index).BackColor = lvBOM.BackColor
        End If
    End Sub

    Private Sub btGetSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetSuppliers.Click
        'relate a stock
        If SaveChanges = True Then
            ' The temporary columns shape the picker: a visible supplier name and a zero-width
            ' SysID column, so each returned item carries the supplier key in SubItems(1).
            Dim lvS As New ListView
            lvS.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
            lvS.Columns.Add("SysID", 0, HorizontalAlignment.Center)
            Dim lvReturn As ListView = DbPickerNoTick("Select a Supplier from below or Click Ok to Exit", myDad.myConnection, lvS, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)
            lvS.Dispose()

            Dim myC As Integer = 0
            Dim SuppItem As Integer = -1
            ' Keeps the last selected index; SuppItem stays -1 when nothing is selected, which
            ' skips the insert below.
            While myC <= lvReturn.Items.Count - 1
                If lvReturn.Items(myC).Selected = True Then
                    SuppItem = myC
                End If
                myC = myC + 1
            End While
            If SuppItem > -1 AndAlso lvRanges.SelectedItems.Count > 0 Then
                ' The range key is read from SubItems(4) of the first selected lvRanges item; a
                ' GetID result of 0 is taken to mean this supplier, stock and range are not yet
                ' linked.
                If GetID("SYSID", "s3STOCKSUPPS", "sSUPPID=" & lvReturn.Items(SuppItem).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, myDad) = 0 Then

                    Dim bDefault As Boolean = False
                    ' The first supplier linked while lvSupps is empty becomes the default; for
                    ' example, with no rows shown the values end in ",'True'".
                    If lvSupps.Items.Count = 0 Then
                        bDefault = True
                    End If

                    Dim fields As String = "SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT"
                    Dim values As String = ""
                    ' Values follow the order of the fields list: a new SYSID from GetNewSeed, the
                    ' supplier key, range key, stock key, and the default flag as quoted text.
                    values = GetNewSeed(myDad).ToString & "," & lvReturn.Items(SuppItem).SubItems(1).Text & "," & lvRanges.SelectedItems(0).SubItems(4).Text & "," & iStockSYSCODE.ToString & ",'" & bDefault.ToString & "'"
                    InsertData("s3STOCKSUPPS", fields, values)
                    GetStockSupps()
                Else
                    cMsgBoxOK("Ok", "The Supplier is aleady Taggeed against this Range and therefore cannot be Added again.", "Supplier Exists", False, False)
                End If
            End If
            lvReturn.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Forwards the click through PerformClick so the same SaveChanges and picker steps run as for
    ''' the button.
    ''' </summary>
    Private Sub lSuppName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btGetSuppliers.PerformClick()
    End Sub

    Private Sub tbSuppName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btGetSuppliers.PerformClick()
    End Sub

    Private Sub btClearSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearSupp.Click
        tbNewSuppCode.Text = ""
        tbNewSuppDesc.Text = ""
    End Sub

    ''' <summary>
    ''' As with lvBOM, e.NewValue is used because Checked has not changed yet; ticked ranges show in
    ''' yellow.
    ''' </summary>
    Private Sub lvRangeSel_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRangeSel.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvRangeSel.Items(e.Index).BackColor = System.Drawing.Color.Yellow
        Else
            lvRangeSel.Items(e.Index).BackColor = lvRangeSel.BackColor
        End If
    End Sub

    ''' <summary>
    ''' An emptied list makes btLiftList and btAllProdType stop with their "select at least one
    ''' range" message.
    ''' </summary>
    Private Sub btClearRangeSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearRangeSel.Click
        lvRangeSel.Items.Clear()
    End Sub

    ''' <summary>
    ''' Ticked picker items are cloned into lvRangeSel, since a ListViewItem can belong to only one
    ''' ListView. Entries are compared by the SysID in SubItems(1): into an empty list the item is
    ''' added directly; otherwise the scan sets bAdd True only while no existing entry matches,
    ''' leaving at the first match.
    ''' </summary>
    Private Sub btSelectRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelectRanges.Click
        'get the ranges form the select from the table
        Dim lvR As New ListView
        lvR.Columns.Add("Description", 100, HorizontalAlignment.Center)
        lvR.Columns.Add("SysID", 0, HorizontalAlignment.Center)
        Dim lvReturn As ListView = DbPicker("Tick Ranges to Add or Click Ok to Exit", myDad.myConnection, lvR, "SELECT rRANGENAME,SYSID FROM s3RANGES WHERE rAVAILABLE='True' ORDER BY rRANGENAME ASC", False)
        lvR.Dispose()

        Dim myC As Short = 0
        Dim myC1 As Short = 0
        Dim bAdd As Boolean = False
        Cursor.Current = Cursors.WaitCursor
        For myC = 0 To lvReturn.Items.Count - 1
            If lvReturn.Items(myC).Checked Then
                If lvRangeSel.Items.Count = 0 Then
                    lvRangeSel.Items.Add(lvReturn.Items(myC).Clone)
                Else
                    ' For example, with SysIDs 5 and 9 already listed and 9 ticked, the first pass
                    ' (5 against 9) sets bAdd True, the second (9 against 9) sets it False and
                    ' exits, so 9 is not added again.
                    For myC1 = 0 To lvRangeSel.Items.Count - 1
                        If Not lvRangeSel.Items(myC1).SubItems(1).Text = lvReturn.Items(myC).SubItems(1).Text Then
                            bAdd = True
                        Else
                            bAdd = False
                            Exit For
                        End If
                    Next myC1
                End If
                If bAdd = True Then lvRangeSel.Items.Add(lvReturn.Items(myC).Clone)
            End If
        Next myC
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The two tests on rbLift are exclusive, so exactly one LiftCost call runs: "+" when checked,
    ''' "-" otherwise. Unlike the list-price buttons, this skips the percentage check, the range
    ''' check and the confirmation.
    ''' </summary>
    Private Sub btLiftCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLiftCost.Click
        'Move a price
        If SaveChanges = True Then
            If rbLift.Checked = True Then
                LiftCost("sCOSTPRICE", "+")
                UpdateRANGES(iStockSYSCODE)
            End If
            If rbLift.Checked = False Then
                LiftCost("sCOSTPRICE", "-")
                UpdateRANGES(iStockSYSCODE)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the stock type of the first matching s3STOCKDESCRIPTION row on myOleConnection. If no
    ''' row matches, ExecuteScalar gives Nothing, which converts to 0; a DBNull value, a closed
    ''' connection or a failed query throws inside the Try and yields -1.
    ''' </summary>
    Private Function getStockStypeID(ByVal sStockid As Long) As Long
        Dim SQLstring As String = "SELECT TOP 1 sSTOCKTYPE from s3STOCKDESCRIPTION where sSTOCKID=" & sStockid.ToString
        Dim objCmdSelect As OleDb.OleDbCommand
        objCmdSelect = New OleDb.OleDbCommand()
        objCmdSelect.Connection = myDad.myOleConnection
        objCmdSelect.CommandText = SQLstring
        Try
            Return objCmdSelect.ExecuteScalar
        Catch ex As Exception
            Return (-1)
        End Try

    End Function

    ''' <summary>
    ''' Gated by CanUserAccess for this form and button. The confirmation is asked before
    ''' validation, the reverse of btLiftList. The stock type ID is looked up again for each
    ''' LiftCost2 call, and if SaveChanges returns False nothing further happens, not even the error
    ''' message.
    ''' </summary>
    Private Sub btAllProdType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btAllProdType.Click
        'move all of a type
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then

            Dim sStockType As String = getStockType(getStockStypeID(iStockSYSCODE))

            If cMsgBox("Yes", "No", "Are you sure you want to Change the List Price of all the Selected Ranges for " & sStockType, "Confirm Price Change", False, False) = 1 Then
                Dim bCont As Boolean = False
                Dim sErr As String = ""

                'check if a move is selected
                If bCont = False Then
                    ' bCont set to True records a validation failure, and sErr holds the text
                    ' shown; a zero percentage means there is no lift to apply.
                    If NumericUpDown1.Value = 0 Then
                        bCont = True
                        sErr = "You must set the decimal percentage box to a value."
                    End If
                End If

                'count at least one item selected
                If bCont = False Then
                    If lvRangeSel.Items.Count < 1 Then
                        bCont = True
                        sErr = "You must select at least one range before you can change the List Price."
                    End If
                End If

                If SaveChanges = True Then
                    If bCont = False Then
                        Cursor.Current = Cursors.WaitCursor

                        If rbLift.Checked = True Then
                            LiftCost2("sLISTPRICE", "+", getStockStypeID(iStockSYSCODE))
                            UpdateRANGES(iStockSYSCODE)
                        End If
                        If rbLift.Checked = False Then
                            LiftCost2("sLISTPRICE", "-", getStockStypeID(iStockSYSCODE))
                            UpdateRANGES(iStockSYSCODE)
                        End If
                        Cursor.Current = Cursors.Default
                        cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen for " & sStockType & ".", "Price Change Complete", False, False)
                    Else
                        cMsgBoxOK("Ok", sErr, "Error", False, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates first, then needs SaveChanges, then asks for confirmation; a validation error is
    ''' shown only once SaveChanges has returned True.
    ''' </summary>
    Private Sub btLiftList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLiftList.Click
        'move all in select
        Dim bCont As Boolean = False
        Dim sErr As String = ""

        'check if a move is selected
        If bCont = False Then
            If NumericUpDown1.Value = 0 Then
                bCont = True
                sErr = "You must set the decimal percentage box to a value."
            End If
        End If

        'count at least one item selected
        If bCont = False Then
            If lvRangeSel.Items.Count < 1 Then
                bCont = True
                sErr = "You must select at least one range before you can change the List Price."
            End If
        End If

        If SaveChanges = True Then
            If bCont = False Then
                If cMsgBox("Yes", "No", "Are you sure you want to Change the List Price of all the Selected Ranges?", "Confirm Price Change", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor

                    If rbLift.Checked = True Then
                        LiftCost("sLISTPRICE", "+")
                        UpdateRANGES(iStockSYSCODE)
                    End If
                    If rbLift.Checked = False Then
                        LiftCost("sLISTPRICE", "-")
                        UpdateRANGES(iStockSYSCODE)
                    End If
                    Cursor.Current = Cursors.Default
                    cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen.", "Price Change Complete", False, False)
                End If
            Else
                cMsgBoxOK("Ok", sErr, "Error", False, False)
            End If
        End If
    End Sub

    Private Sub btRemoveRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveRange.Click
        If lvRangeSel.SelectedItems.Count > 0 Then
            ' Only the first selected entry is removed, even when several are selected.
            lvRangeSel.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Keeps the button caption in step with the box, e.g. a value of 2.5 gives "Change List By
        ' 2.5%".
        btLiftList.Text = "Change List By " & NumericUpDown1.Value.ToString & "%"
    End Sub

    Private Function CheckCodeExists(ByVal myCode As String) As Boolean
        'check code exists
        Dim varTemp As String = ""
        Dim rs As New ADODB.Recordset

        CheckCodeExists = False
        ' Doubling apostrophes keeps the code inside the SQL literal, e.g. AB'1 becomes 'AB''1'.
        varTemp = "SELECT * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(myCode, "'", "''") & "'"
        ' A keyset cursor is used because ADO reports RecordCount as -1 on a forward-only cursor,
        ' which would make the test below always fail.
        rs.Open(varTemp, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            CheckCodeExists = True
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Blank or all-space input is refused, and a code already in s3STOCKDESCRIPTION (per
    ''' CheckCodeExists) is refused with its text selected for retyping. After confirmation the
    ''' master row is inserted, the new ID becomes current, the tabs are reloaded and ADDBOM is
    ''' called.
    ''' </summary>
    Private Sub btAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddNewItem.Click
        'check
        If Not Trim(tbNewItem.Text) = "" Then
            Dim sql1 As String = ""
            Dim sDateTime As String
            Dim sTimeNow As String

            'check code
            If CheckCodeExists(tbNewItem.Text) = False Then
                'sure
                If cMsgBox("Yes", "No", "Are you sure you want to Add New Code '" & tbNewItem.Text & "'?", "Confirm New Code", False, False) = 1 Then
                    '; create
                    sender.enabled = False
                    ' The button was disabled just above to stop a second click during the insert;
                    ' both the failure path and the success path enable it again.
                    Cursor.Current = Cursors.WaitCursor
                    Dim objCmdSelect As New OleDb.OleDbCommand()
                    Dim sStockCode As String = GetNewSeed(myDad).ToString
                    Dim lUserID As Long = myDad.UserId
                    ' Date is stored as text, month first then day and four-digit year; time uses
                    ' the 24-hour clock.
                    sDateTime = Format(Now, "MM/dd/yyyy")
                    sTimeNow = Format(Now, "HH:mm:ss")
                    ' ADDKBBTYPE, ADDDESCRIPTION and ADDStructure run while this string is built,
                    ' so their rows exist before the master insert, and the IDs they return fill
                    ' sKBBTYPE, sDESCRIPTION and sSTRUCTURE. The next six columns take 1, the add
                    ' and modify user, date and time are the same, and all eight sC flags start as
                    ' 'False'.
                    sql1 = "INSERT INTO s3STOCKMASTER (" & _
                        "SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD,sC1,sC2,sC3,sC4,sC5,sC6,sC7,sC8) " & _
                        "VALUES (" & _
                        sStockCode.ToString & "," & _
                        ADDKBBTYPE("K").ToString & "," & _
                        ADDDESCRIPTION(sStockCode, tbNewItem.Text, "new item", "new item").ToString & "," & _
                        ADDStructure(sStockCode, 0, 0, 0).ToString & _
                        ",1,1,1,1,1,1,'" & _
                        lUserID.ToString & "','" & _
                        sDateTime & "','" & _
                        sTimeNow & "','" & _
                        lUserID.ToString & "','" & _
                        sDateTime & "','" & _
                        sTimeNow & "','False','False','False','False','False','False','False','False')"
                    objCmdSelect.Connection = myDad.myOleConnection
                    objCmdSelect.CommandText = sql1
                    ' An insert failure is shown in a message and the add stops there.
                    Try
                        ' ExecuteScalar runs the INSERT; its return value is not used.
                        objCmdSelect.ExecuteScalar()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                        sender.enabled = True
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End Try
                    ' The new ID becomes current before UpdateTabs so the tabs load the new
                    ' record; iTimeOut is then reset to iTimeOutInterval.
                    iStockSYSCODE = CLng(sStockCode)
                    UpdateTabs(iStockSYSCODE)
                    iTimeOut = iTimeOutInterval
                    sender.enabled = True
                    Cursor.Current = Cursors.Default
                    ' ADDBOM receives the new ID as both arguments, after the button and cursor
                    ' are restored.
                    ADDBOM(iStockSYSCODE, iStockSYSCODE)
                    cMsgBoxOK("Ok", "The New Code '" & tbNewItem.Text & "' was added.", "Success", False, False)
                    tbNewItem.Text = ""
                End If
            Else
                cMsgBoxOK("Ok", "The New Item Code you are trying to Add already Exists.", "Error", False, False)
                tbNewItem.Focus()
                tbNewItem.SelectAll()
            End If
        Else
            cMsgBoxOK("Ok", "You must enter a New Stock Item Code.", "Error", False, False)
            tbNewItem.Focus()
        End If
    End Sub

End Class
