' Part of the sales order form that declares small ID-and-text record structures, attaches hover
' help to every control at load, opens a range lookup filtered by the customer's range aliases,
' finds sales orders through purchase orders whose supplier reference names them, and checks an
' order's ranges by category type. ShowAlias chooses an alias set by customer first and customer
' type second, then hands a query to ShowLookupGrid. A pick there triggers the paired lookup
' button. The PO search turns supplier references into a list of SO numbers and passes it to
' RefreshView or PopSalesOrders. Every query runs on myDad.myOleConnection.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    Private Structure CARCASE
        Dim SYSID As Long
        Dim NAME As String
    End Structure

    Private Structure CONTACTPERSON
        Dim SYSID As Long
        Dim FORENAME As String
        Dim SURNAME As String
    End Structure

    Private Structure CUSTAGE
        Dim SYSID As Long
        Dim AGEGROUP As String
    End Structure

    Private Structure CUSTBUDGET
        Dim SYSID As Long
        Dim BUDGET As String
    End Structure

    Private Structure DECENDHAND
        Dim SYSID As Long
        Dim CODE As String
    End Structure

    Private Structure DEFHANDLE
        Dim STOCKID As Long
        Dim SHORTDESC As String
    End Structure

    Private Structure FOC
        Dim SYSID As Long
        Dim CODE As String
        Dim DESC As String
    End Structure

    Private Structure HANDING
        Dim SYSID As Long
        Dim CODE As String
        Dim DESC As String
    End Structure

    Private Structure ORDERERROR
        Dim bERROR As Boolean
        Dim ERRORDESC As String
    End Structure

    Private Structure ORDERTYPE
        Dim SYSID As Long
        Dim CODE As String
    End Structure

    Private Structure OUTLET
        Dim SYSID As Long
        Dim NAME As String
    End Structure

    Private Structure PLANITITEMS
        Dim STOCKID As Long
        Dim RANGEID As Long
        Dim CARCID As Long
        Dim STOCKTYPE As Short
    End Structure

    Private Structure RANGES
        Dim SYSID As Long
        Dim RANGENAME As String
    End Structure

    Private Structure SALESPERSON
        Dim SYSID As Long
        Dim FORENAME As String
        Dim SURNAME As String
    End Structure

    Private Structure SOURCEDETAIL
        Dim SYSID As Long
        Dim SOURCENAME As String
    End Structure

    Private Structure SOURCEMASTER
        Dim SYSID As Long
        Dim SOURCENAME As String
    End Structure

    Private Structure STATUS
        Dim SYSID As Long
        Dim DESCRIPTION As String
    End Structure

    Private Structure TITLE
        Dim SYSID As Long
        Dim n As String
    End Structure

    ''' <summary>
    ''' Walks the control tree depth-first, recursing into any control that has children before
    ''' attaching DoHelp to its MouseHover, so controls nested in containers get hover help as well.
    ''' Each call adds another subscription per control, so it is run once from Load.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cControl As Control
        For Each cControl In ParentCont.Controls()

            If cControl.Controls.Count > 0 Then
                ItterateControls(cControl)
            End If

            Try
                AddHandler cControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try


        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs at load, so only controls that exist by then receive the hover handler.
        ItterateControls(Me)
    End Sub

    Private Sub txtCustRefNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustRefNo.TextChanged
    End Sub

    Private Sub txtCustRefDel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustRefDel.TextChanged
    End Sub


    Private Sub btnLUAliases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUAliases.Click
        ' Pairs the default range text box with its own lookup button, which ShowAlias clicks
        ' after a selection.
        ShowAlias(txtDefRange, btnLUDefRange)
    End Sub

    ''' <summary>
    ''' Searches ranges through an alias set. The alias set ID is looked up first, and the lookup
    ''' query is built only when one is found. A non-zero ID from the lookup grid counts as a
    ''' selection, and myBtn is then clicked so that button's handler continues with the chosen
    ''' range.
    ''' </summary>
    Private Sub ShowAlias(ByVal myTextBox As TextBox, ByVal myBtn As Button)
        Dim bAliasfound As Boolean = False
        Dim ID As Long = 0
        Dim sSQL As String
        Dim sFilter As String

        sSQL = ""
        sFilter = ""
        'see if there is an alias set up for the customer
        'first the customer
        ID = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTID=" & lblCUSTID.Text)
        If ID <> 0 Then
            bAliasfound = True
        Else
            'otherwise the customer type
            ID = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTTYPEID=" & iCustTypeID.ToString)
            If ID <> 0 Then
                bAliasfound = True
            End If
        End If

        If bAliasfound Then
            ' Typed text narrows the list on either the alias or the real range name, passed
            ' through CheckString first. For "oak" the filter is " AND (vRANGEALIAS LIKE '%oak%'
            ' OR s3RANGES.rRANGENAME LIKE '%oak%') ".
            If Trim(myTextBox.Text) <> "" Then
                sFilter = " AND (vRANGEALIAS LIKE '%" & CheckString(myTextBox.Text) _
                 & "%' OR s3RANGES.rRANGENAME LIKE '%" & CheckString(myTextBox.Text) & "%') "
            End If
            sSQL = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, agRANGEALIASES.vRANGEALIAS AS Alias "
            ' The join starts from s3RANGES and brings in alias columns from agRANGEALIASES where
            ' iRANGEID matches the range SYSID.
            sSQL = sSQL & "FROM agRANGEALIASES RIGHT OUTER JOIN " _
                                       & "s3RANGES ON agRANGEALIASES.iRANGEID = s3RANGES.SYSID "
            sSQL = sSQL & "WHERE SYSRANGEALIASCUSTTYPES=" & ID.ToString & sFilter
            Try
                Dim resID As Long = ShowLookupGrid(myDad, sSQL, myTextBox, "Range", "ID", True)
                If resID <> 0 Then
                    myBtn.PerformClick()
                End If
            Catch ex As Exception

            End Try

        Else
            ' Reached only when neither the customer nor its type has an alias set.
            cMsgBoxOK("Ok", "This customer/customer type has no range aliases setup.", "Information", False, False)
        End If

    End Sub

    Private Sub btnLUAliases1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUAliases1.Click
        ShowAlias(txtItemRange, btnLUItemRange)
    End Sub

    ''' <summary>
    ''' Finds sales orders through purchase orders. Supplier references on S3POMAIN that begin with
    ''' "SO" followed by a number are collected, and the matching orders are shown in the grid.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOSearch.Click
        'search for the SO numbers that hold a PONum
        Dim dtOrders As DataTable
        Cursor.Current = Cursors.WaitCursor
        'get the PO from the text box
        Dim sPOFilter As String = ""
        Dim bPOFound As Boolean = False
        ' The PO text must be non-empty and numeric before any query runs.
        If txtPONum.Text <> "" And IsNumber(txtPONum.Text) Then
            Dim sSQL As String = "SELECT pSUPPREF FROM S3POMAIN where PPONO = ? AND PSUPPREF <> '' AND PSUPPREF IS NOT NULL"
            Dim myOleCommand As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
            myOleCommand.Parameters.AddWithValue("?", txtPONum.Text)
            Dim myOleReader As OleDb.OleDbDataReader
            Dim sSOnumber As String
            Dim iLen As Integer

            myOleReader = myOleCommand.ExecuteReader
            'first if we can find an exact match try it
            Do While myOleReader.Read()
                ' Only references starting with "SO" count. The two-letter prefix is removed, and
                ' the rest is kept if it is numeric. For "SO1234", Length is 6, Substring(2, 4)
                ' gives "1234", and "1234," is appended to the list.
                If myOleReader.Item("pSUPPREF").ToString.StartsWith("SO", StringComparison.Ordinal) Then
                    bPOFound = True
                    'get the SO places which contained this PONumber
                    sSOnumber = myOleReader.Item("pSUPPREF")
                    iLen = sSOnumber.Length
                    sSOnumber = sSOnumber.Substring(2, iLen - 2)
                    If IsNumber(sSOnumber) Then
                        sPOFilter &= sSOnumber & ","
                    End If
                End If
            Loop
            myOleReader.Close()
            'try for some partial matches instead
            If Not bPOFound Then
                sSQL = "SELECT pSUPPREF FROM S3POMAIN where PPONO LIKE ? AND PSUPPREF <> '' AND PSUPPREF IS NOT NULL"
                myOleCommand.CommandText = sSQL
                ' The command object is reused, so its positional "?" parameter is cleared before
                ' the wildcard value is bound.
                myOleCommand.Parameters.Clear()
                myOleCommand.Parameters.AddWithValue("?", "%" & txtPONum.Text & "%")
                myOleReader = myOleCommand.ExecuteReader
                Do While myOleReader.Read()
                    If myOleReader.Item("pSUPPREF").ToString.StartsWith("SO", StringComparison.Ordinal) Then
                        bPOFound = True
                        'get the SO places which contained this PONumber
                        sSOnumber = myOleReader.Item("pSUPPREF")
                        iLen = sSOnumber.Length
                        sSOnumber = sSOnumber.Substring(2, iLen - 2)
                        If IsNumber(sSOnumber) Then
                            sPOFilter &= sSOnumber & ","
                        End If
                    End If
                Loop
                myOleReader.Close()
            End If

            If sPOFilter <> "" Then
                'pop up the list of SOs we have found refreshing teh datagrid
                sPOFilter = sPOFilter.Substring(0, sPOFilter.Length - 1)
                ' Each SO number is matched against the order SYSID, LEGACYNO and LINKORDER. When
                ' chkboxIncFilter is checked, the condition is appended with a leading AND through
                ' RefreshView. Otherwise PopSalesOrders receives it as the only condition.
                If chkboxIncFilter.Checked Then
                    RefreshView(" AND (s3ORDERS.SYSID IN (" & sPOFilter & ") OR s3ORDERS.LEGACYNO IN (" & sPOFilter & ") OR s3ORDERS.LINKORDER IN (" & sPOFilter & "))", "", False)
                Else
                    PopSalesOrders("", "", " (s3ORDERS.SYSID IN (" & sPOFilter & ") OR s3ORDERS.LEGACYNO IN (" & sPOFilter & ") OR s3ORDERS.LINKORDER IN (" & sPOFilter & "))", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Else
                ' Clears the grid's columns and rebinds it before telling the user nothing
                ' matched.
                dgOrders.Columns.Clear()
                dgOrders.DataSource = dtOrders
                cMsgBoxOK("OK", "No SO found for the PO you have searched for.", "Nothing found.", True, True)
            End If
            myOleCommand.Dispose()
        Else
            cMsgBoxOK("OK", "You haven't entered a PO number to search for or haven't entered a valid PO number.", "No PO Number Entered", True, True)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns False when the given range's category type is the 'NOT REQUIRED' type. Otherwise it
    ''' returns True only if order ordID has a detail line whose range category type differs from
    ''' both that type and 'NOT REQUIRED'. For example, if the range has type 3, 'NOT REQUIRED' is
    ''' 1, and the order holds lines of types 3 and 5, the count is 1 and the result is True.
    ''' </summary>
    Public Function checkOrderRanges(ByVal rangeID As Integer, ByVal ordID As Integer) As Boolean
        Dim rCatTypeCheckID As Integer = GetID("RCATTYPE", "S3RANGES", "SYSID=" & rangeID)
        Dim requiredChkID As Integer = GetID("SYSID", "s3RANGECATTYPES", "RDESCRIPTION='NOT REQUIRED'")


        If rCatTypeCheckID = requiredChkID Then
            Return False
        Else
            checkOrderRanges = False
            Dim sSQL As String
            sSQL = "SELECT COUNT(s3ORDERDETAIL.SYSID) FROM s3ORDERDETAIL INNER JOIN s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
            sSQL &= " WHERE RCATTYPE <> " & rCatTypeCheckID & " AND RCATTYPE <> " & requiredChkID & " AND SORDERID= " & ordID
            Dim myOleCommand As OleDb.OleDbCommand
            Dim iTestResult As Integer

            myOleCommand = New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
            ' The scalar count goes through FixNullInt, and the result is compared with zero.
            iTestResult = FixNullInt(myOleCommand.ExecuteScalar)

            If iTestResult > 0 Then
                checkOrderRanges = True
            Else
                checkOrderRanges = False
            End If
        End If

    End Function

    Private Sub chkSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSummary.CheckedChanged

    End Sub
End Class
