' Costs stock items from the cost of their parts and records the result per colour, either for the
' item open on the stock form or in a batch over all items or chosen stock types. Each run goes
' through getCosting2, which splits the item's parts into bought-in and made-in with getMadeIN,
' sums a stored-procedure cost per part for every colour row, and sends all the resulting UPDATE
' statements as one command. The batch handler calls getCosting2 once per stock row and shares the
' pbBatch progress bar with it. Other handlers keep labour, overhead and parts totals in
' s3SYSTEMVARS and attach hover help to the form's controls on load.
Imports DevExpress.XtraEditors
Imports System.Data.OleDb

Public Class frmStockCosting
    ''' <summary>
    ''' Parent form that supplies the user ID for access checks, the ADO connection myConnection and
    ''' the OleDb connections used throughout.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set from myDad at the start of getCosting2; only its myOleConnection1 is used, as the
    ''' connection for that run's commands.
    ''' </summary>
    Public myDad1 As frmBellerophon
    ''' <summary>
    ''' Stock form this window works for: its code box gives the item to cost, and after updates its
    ''' colours page and updateMade are called.
    ''' </summary>
    Public frmStock As frmStockRecordsNew

    Private Sub btnCurrentCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentCosting.Click
        ' Leaves when CanUserAccessNew refuses this form and button for the current user; the
        ' other handlers start with the same check.
        If Not CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then Exit Sub
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim stockID As String = frmStock.txtStockCode.Text

        ' The index order of rgPricing (average, best, worst) is what maps to the cost type
        ' string. Unchecking chUseBInPrice sets the index to -1, which ends up in Case Else.
        ' getCosting2 passes a failed cost update on, so it is reported here.
        Try
            Select Case rgPricing.SelectedIndex
                Case 0
                    getCosting2(stockID, "Average")
                Case 1
                    getCosting2(stockID, "Best")
                Case 2
                    getCosting2(stockID, "Worst")
                Case Else
                    cMsgBoxOK("OK", "You haven't selected a pricing type.", "Error", True, True)
            End Select
        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString, "Error on Cost update", True, True)
        End Try

        Cursor.Current = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes a cost to SCOST and the type to SCOSTTYPE for each colour row of the item whose
    ''' SOURCODE is stockID. A costType other than Average, Best or Worst still appends UPDATE
    ''' statements but adds no cost, so they write 0.
    ''' </summary>
    Public Sub getCosting2(ByVal stockID As String, ByVal costType As String)
        Dim i As Integer
        Dim thisStockID As Integer
        Dim adoCN As New ADODB.Recordset
        ' Single quotes in the code are doubled so a code such as AB'C stays inside the SQL string
        ' literal.
        thisStockID = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(stockID, "'", "''") & "'", myDad)

        ' Part IDs come back bought-in first, then made-in; each part adds one UPDATE statement
        ' per colour below.
        Dim madeIn As ListBox = getMadeIN(thisStockID)

        Dim cmd As New OleDbCommand
        Dim CN As OleDbConnection
        i = 0

        Dim TotCostsM As Double = 0
        Dim TotIDs As String = ""
        Dim myDate As Date = Now
        myDad1 = myDad
        Dim sCN As String = "Provider=sqloledb;" & _
            "User ID=S3MA; pwd=<password>; " & _
            "Data Source=" & cnstSERVERNAME & "; " & _
            "Initial Catalog=" & cnstDBNAME & ";" & _
            "Trusted_Connection=True;"

        ' This connection gets a new connection string and is opened below, so it must be closed
        ' when the method is entered, as setting ConnectionString on an open OleDbConnection
        ' throws.
        CN = myDad1.myOleConnection1
        CN.ConnectionString = sCN
        cmd.Connection = CN
        adoCN.ActiveConnection = myDad.myConnection

        ' One row per colour of this item, in colour ID order; these rows drive the outer loop.
        adoCN.Open("SELECT * FROM S3STOCKCOLOURS WHERE SSTOCKID = " & thisStockID & " ORDER BY sCOLOURID")
        Try

        cmd.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKCOLOURS WHERE SSTOCKID = " & thisStockID
        cmd.Connection.Open()
        If Not adoCN.EOF Then
            ' Range runs from 1 to the colour count plus the part count minus one; the loops below
            ' step once per part and once more per colour.
            pbBatch.Properties.Maximum = CInt(FixNullInt(cmd.ExecuteScalar)) + (madeIn.Items.Count - 1)
            pbBatch.Properties.Minimum = 1
            pbBatch.Position = pbBatch.Properties.Minimum
            pbBatch.Properties.Step = 1

            adoCN.MoveFirst()

            Do While Not adoCN.EOF
                ' The total restarts for each colour, so a colour's cost is the sum over all parts
                ' for that colour alone.
                TotCostsM = 0
                For i = 0 To madeIn.Items.Count - 1
                    ' Every part appends a full UPDATE for the current colour carrying the running
                    ' total so far; the statements run in order, so the last one for a colour,
                    ' holding the sum over all parts, is what stays. Example: parts costing 2.5
                    ' and 4 give SCOST '2.5' then '6.5', leaving 6.5.
                    TotIDs &= "UPDATE S3STOCKCOLOURS SET SCOST = '"
                    cmd.CommandText = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & madeIn.Items(i)
                    ' Made-in parts are costed with the MADEIN procedures, given the part ID and
                    ' colour ID; bought-in parts use the RANGE procedures, given the part ID only.
                    If cmd.ExecuteScalar = True Then
                        Select Case costType
                            Case "Average"
                                cmd.CommandText = "exec [agGETMADEINAVERAGE] " & madeIn.Items(i) & ", " & adoCN.Fields("SCOLOURID").Value
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                            Case "Best"
                                cmd.CommandText = "exec [agGETMADEINBEST] " & madeIn.Items(i) & ", " & adoCN.Fields("SCOLOURID").Value
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                            Case "Worst"
                                cmd.CommandText = "exec [agGETMADEINWORST] " & madeIn.Items(i) & ", " & adoCN.Fields("SCOLOURID").Value
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                        End Select
                    Else
                        Select Case costType
                            Case "Average"
                                cmd.CommandText = "exec [agGETRANGEAVERAGE] " & madeIn.Items(i)
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                            Case "Best"
                                cmd.CommandText = "exec [agGETRANGEBEST] " & madeIn.Items(i)
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                            Case "Worst"
                                cmd.CommandText = "exec [agGETRANGEWORST] " & madeIn.Items(i)
                                TotCostsM += FixNullDbl(cmd.ExecuteScalar)
                        End Select

                    End If
                    ' InvariantCulture keeps a decimal point in the SQL text whatever the
                    ' machine's locale, so 6.5 is never written as 6,5.
                    TotIDs &= TotCostsM.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', SCOSTTYPE = '" & costType & "' WHERE SCOLOURID = " & adoCN.Fields("SCOLOURID").Value & " AND SSTOCKID = " & thisStockID & ";"

                    pbBatch.PerformStep()
                    pbBatch.Update()
                Next

                pbBatch.PerformStep()
                pbBatch.Update()

                adoCN.MoveNext()
            Loop
        End If

        ' Nothing is sent when the item has no colour rows or no parts, since then no statement
        ' was appended.
        If Not TotIDs = "" Then
            ' All statements go to the server as one semicolon-separated command.
            cmd.CommandText = TotIDs

            ' An error in the batch is passed on to the caller. The label and the colours page are only
            ' refreshed when the batch succeeds.
            cmd.ExecuteScalar()
            LabelControl8.Text = "Last costing run: " & costType
            frmStock.frmColours.updatePage(frmStock.recordID)

        End If

        Finally
        'we need to close the recordset
        cmd.Connection.Close()
        adoCN.Close()
        End Try
        ' Only reached when no exception escaped, so after a failure the bar keeps its last
        ' position.
        pbBatch.Position = pbBatch.Properties.Minimum
    End Sub

    ''' <summary>
    ''' Returns the IDs GetMyParts gives for stockID, reordered so that parts FixNullBool reads as
    ''' not made-in come first and the rest after, each group keeping its order. Example: 10
    ''' (made-in), 11 (bought-in), 12 (bought-in) come back as 11, 12, 10.
    ''' </summary>
    Public Function getMadeIN(ByVal stockID As Integer) As ListBox
        Dim myParts As ListBox = GetMyParts(stockID, myDad)

        Dim madeIn As New ListBox

        Dim boughtIn As New ListBox

        Dim sendBack As New ListBox

        Dim cmd As New OleDbCommand
        Dim i As Integer
        i = 0

        Dim tmpSQL As String = ""

        cmd.Connection = myDad.myOleConnection

        For i = 0 To myParts.Items.Count - 1
            tmpSQL = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & myParts.Items(i)
            cmd.CommandText = tmpSQL
            If FixNullBool(cmd.ExecuteScalar) = CBool("False") Then
                boughtIn.Items.Add(myParts.Items(i))
            Else
                madeIn.Items.Add(myParts.Items(i))
            End If

        Next

        ' sendBack becomes the boughtIn list itself, so appending the made-in IDs extends that
        ' list rather than a copy.
        sendBack = boughtIn
        For i = 0 To madeIn.Items.Count - 1
            sendBack.Items.Add(madeIn.Items(i))
        Next
        Return sendBack

    End Function

    ''' <summary>
    ''' Costs many items with the chosen pricing type: every row of s3STOCKDESCRIPTION for option 0
    ''' of rgProducts, or the rows whose stock type is checked in clbProdTypes for option 1; any
    ''' other option does nothing.
    ''' </summary>
    Private Sub btnBatchCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchCosting.Click
        If Not (CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)) Then Exit Sub

        Dim adoCN As New ADODB.Recordset

        Dim myQStr As String = ""
        Dim pricingSetting As String = ""
        Dim xCnt As Integer = 0
        Dim cmd As New OleDbCommand
        Dim prodTypes As String = ""

        cmd.Connection = myDad.myOleConnection

        If rgProducts.SelectedIndex = 0 Then
            ' A return of 1 from cMsgBox is taken as confirmation; anything else leaves without
            ' work.
            If cMsgBox("Yes", "No", "Please confirm that you wish to run the cost update on all stock items?", "Confirm Cost Update", False, False) = 1 Then

                Try
                    ' One step per stock row, plus one.
                    pbBatch.Properties.Maximum = RecordCount(myDad, "s3STOCKDESCRIPTION") + 1
                    pbBatch.Properties.Minimum = 1
                    pbBatch.Position = pbBatch.Properties.Minimum
                    pbBatch.Properties.Step = 1

                    Select Case rgPricing.SelectedIndex
                        Case 0
                            pricingSetting = "Average"
                        Case 1
                            pricingSetting = "Best"
                        Case 2
                            pricingSetting = "Worst"
                        ' Leaving here still runs Finally, whose state check skips closing the
                        ' recordset that was never opened.
                        Case Else
                            cMsgBoxOK("OK", "You haven't selected a pricing type.", "Error", True, True)
                            Exit Sub
                    End Select

                    myQStr = "Select * from s3STOCKDESCRIPTION"

                    adoCN.ActiveConnection = myDad.myConnection
                    adoCN.Open(myQStr)

                    adoCN.MoveFirst()

                    Do While Not adoCN.EOF
                        ' getCosting2 sets pbBatch's range and position for its own item each
                        ' time, so the bar shows that item's progress more than the batch's. An
                        ' exception from any item ends the batch in the Catch below; items costed
                        ' before it keep their updates, as each call sends its own command.
                        getCosting2(adoCN.Fields("SOURCODE").Value.ToString, pricingSetting)
                        adoCN.MoveNext()
                        pbBatch.PerformStep()
                        pbBatch.Update()
                    Loop

                    cMsgBoxOK("OK", "Success", "Cost Update", False, True)
                Catch ex As Exception
                    cMsgBoxOK("OK", ex.ToString, "Error on Batch Cost update", True, True)
                Finally
                    If adoCN.State <> ADODB.ObjectStateEnum.adStateClosed Then adoCN.Close()
                End Try
            End If

        ElseIf rgProducts.SelectedIndex = 1 Then
            If cMsgBox("Yes", "No", "Please confirm that you wish to run the cost update on the selected stock types?", "Confirm Cost Update", False, False) = 1 Then
                Try
                    ' prodTypes is a comma list of stock type SYSIDs; with no types checked it is
                    ' empty, and the IN () query then fails into the Catch.
                    prodTypes = getProdTypeColl()
                    cmd.CommandText = "SELECT COUNT(SYSID) from s3STOCKDESCRIPTION WHERE SSTOCKTYPE IN (" & prodTypes & ")"
                    xCnt = cmd.ExecuteScalar
                    pbBatch.Properties.Maximum = xCnt + 1
                    pbBatch.Properties.Minimum = 1
                    pbBatch.Position = pbBatch.Properties.Minimum
                    pbBatch.Properties.Step = 1

                    Select Case rgPricing.SelectedIndex
                        Case 0
                            pricingSetting = "Average"
                        Case 1
                            pricingSetting = "Best"
                        Case 2
                            pricingSetting = "Worst"
                        Case Else
                            cMsgBoxOK("OK", "You haven't selected a pricing type.", "Error", True, True)
                            Exit Sub
                    End Select

                    myQStr = "Select * from s3STOCKDESCRIPTION WHERE SSTOCKTYPE IN (" & prodTypes & ")"

                    adoCN.ActiveConnection = myDad.myConnection
                    adoCN.Open(myQStr)
                    adoCN.MoveFirst()

                    Do While Not adoCN.EOF
                        getCosting2(adoCN.Fields("SOURCODE").Value.ToString, pricingSetting)
                        adoCN.MoveNext()
                        pbBatch.PerformStep()
                        pbBatch.Update()
                    Loop

                    cMsgBoxOK("OK", "Success", "Cost Update", False, True)
                Catch ex As Exception

                    cMsgBoxOK("OK", ex.ToString, "Error on Batch Cost update", True, True)

                Finally
                    If adoCN.State <> ADODB.ObjectStateEnum.adStateClosed Then adoCN.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the checked stock type descriptions into a comma-separated list of their SYSIDs for an
    ''' SQL IN clause, e.g. types with IDs 4 and 7 give "4, 7"; nothing checked gives an empty
    ''' string.
    ''' </summary>
    Public Function getProdTypeColl() As String
        Dim i As Integer = 0
        Dim retVal As String = ""
        Dim myList As BaseCheckedListBoxControl.CheckedItemCollection = clbProdTypes.CheckedItems
        For i = 0 To myList.Count - 1
            If i = 0 Then
                retVal = GetID("SYSID", "s3STOCKTYPES", "STYPEDESC = '" & Replace(CStr(myList.Item(i)), "'", "''") & "'", myDad)
            Else
                retVal = retVal & ", " & GetID("SYSID", "s3STOCKTYPES", "STYPEDESC = '" & Replace(CStr(myList.Item(i)), "'", "''") & "'", myDad)
            End If

        Next
        Return retVal
    End Function

    ''' <summary>
    ''' The stock type list is only editable when costing by selected types.
    ''' </summary>
    Private Sub rgProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgProducts.SelectedIndexChanged
        If rgProducts.SelectedIndex = 0 Then
            clbProdTypes.Enabled = False

        ElseIf rgProducts.SelectedIndex = 1 Then
            clbProdTypes.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns field myField of the first row of MySQL, or Nothing when there is no row or the
    ''' field can't be read, as those errors are swallowed; an error opening the query is not
    ''' caught.
    ''' </summary>
    Public Function GetDATA(ByVal myField As String, ByVal MySQL As String) As Object

        Dim tmpText As New ADODB.Recordset
        GetDATA = Nothing

        tmpText.Open(MySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Try
            tmpText.MoveFirst()
            GetDATA = tmpText.Fields(myField).Value
        Catch ex As Exception

        End Try

        tmpText.Close()

    End Function

    ''' <summary>
    ''' Fills the four text boxes from s3SYSTEMVARS rows keyed by sCOLNAME; btnNumParts_Click writes
    ''' TOTPARTS and TOTAV back through UpdateData.
    ''' </summary>
    Private Sub LoadCostVars()
        tbTot.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTPARTS'")
        tbTotAv.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTAV'")
        tbLabour.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='LABOUR'")
        tbOver.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='OVERHEAD'")

    End Sub

    ''' <summary>
    ''' Only checks access and shows a placeholder message, as does btnOverheads_Click.
    ''' </summary>
    Private Sub btnLabour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLabour.Click
        If Not (CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)) Then Exit Sub

        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")

    End Sub

    Private Sub btnOverheads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverheads.Click
        If Not (CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)) Then Exit Sub

        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")

    End Sub

    ''' <summary>
    ''' Counts parts over last year's order lines for made-in items, stores that count as TOTPARTS,
    ''' then stores labour plus overhead divided by it as TOTAV.
    ''' </summary>
    Private Sub btnNumParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumParts.Click
        If Not (CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)) Then Exit Sub

        Try

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Both date bounds are strict and written as MM/dd/yyyy, so orders dated today are not
            ' counted; each order line counts once, so an item on several lines adds its parts
            ' several times.
            Dim tmpSQL As String = "SELECT     s3ORDERDETAIL.sITEM" & _
                " FROM  s3ORDERDETAIL INNER JOIN" & _
                " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN" & _
                " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID" & _
                " WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "')" & _
                " AND (s3ORDERS.ORDDATE < '" & Format(Now, "MM/dd/yyyy") & "') AND" & _
                " (s3STOCKDESCRIPTION.sMADEIN = 1)"

            Dim adoCN As New ADODB.Recordset
            adoCN.ActiveConnection = myDad.myConnection
            adoCN.Open(tmpSQL, , ADODB.CursorTypeEnum.adOpenDynamic)
            adoCN.MoveFirst()

            pbBatch.Properties.Minimum = 0
            pbBatch.Properties.Step = 1
            pbBatch.EditValue = 0
            ' The progress maximum counts the same join, giving one step per order line.
            pbBatch.Properties.Maximum = GetDATA("myCNT", "SELECT COUNT (s3ORDERDETAIL.SYSID) as myCNT" & _
                " FROM  s3ORDERDETAIL INNER JOIN" & _
                " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN" & _
                " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID" & _
                " WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "')" & _
                " AND (s3ORDERS.ORDDATE < '" & Format(Now, "MM/dd/yyyy") & "') AND" & _
                " (s3STOCKDESCRIPTION.sMADEIN = 1)")

            Dim myNum As Integer = 0

            Do While Not adoCN.EOF

                ' Errors for a single order line are discarded so the count goes on.
                Try
                    myNum += GetMyParts(adoCN.Fields("sITEM").Value, myDad).Items.Count
                    adoCN.MoveNext()
                    pbBatch.PerformStep()
                Catch ex As Exception

                End Try

            Loop

            adoCN.Close()

            tbTot.Text = myNum.ToString
            UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTPARTS'", tbTot.Text)
            ' Example: labour 1000 and overhead 500 over 400 parts give 3.75; #.## drops trailing
            ' zeros and the leading zero, so 0.5 shows as .5. Non-numeric text in these boxes
            ' throws into the Catch below, after TOTPARTS has already been saved.
            tbTotAv.Text = Format((CDbl(tbLabour.Text) + CDbl(tbOver.Text)) / CDbl(tbTot.Text), "#.##")
            UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTAV'", tbTotAv.Text)

        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString, "Error", True, True)
        End Try


        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets one field of the rows matching sWhere to sData; table, field and condition are pasted
    ''' into the SQL, while the value goes in as an OleDb parameter bound to the ? by position, not
    ''' name. The stock form's updateMade is then called.
    ''' </summary>
    Private Sub UpdateData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String, ByVal sData As String)
        Dim cmd As New OleDbCommand

        cmd.CommandText = "UPDATE " & sTable & " SET " & sField & " = ? WHERE " & sWhere
        cmd.Parameters.AddWithValue("?", sData)
        cmd.Connection = myDad.myOleConnection
        cmd.ExecuteScalar()
        frmStock.updateMade()

        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Checking selects the first pricing option, Average.
    ''' </summary>
    Private Sub chUseBInPrice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chUseBInPrice.CheckedChanged
        If chUseBInPrice.CheckState = CheckState.Checked Then
            rgPricing.SelectedIndex = 0
        Else
            rgPricing.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the hovered control, titled with its Text; a control whose Text can't be read
    ''' or is empty gets the title Help.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHLP As String
        Try
            myHLP = sender.text
        Catch ex As Exception
            myHLP = "Help"
        End Try
        If myHLP = "" Then myHLP = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myHLP, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, recursing into a control's children before hooking
    ''' DoHelp to that control's MouseHover, so containers are hooked too; controls added later are
    ''' not hooked.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim XC As Control
        For Each XC In ParentCont.Controls
            If XC.Controls.Count > 0 Then
                Call ItterateControls(XC)
            End If
            Try
                AddHandler XC.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Hooks hover help on every control of the form once it loads.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
