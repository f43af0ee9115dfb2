' Sets up a sales-order form and supplies the SQL helper routines it uses. FormStart drives
' start-up in order: it sets custom order-field captions and visibility from agORDERFIELDS, fills
' the combo boxes, resets the date and filter controls (which triggers a list refresh), and can
' load one order. The helpers build SQL text by joining caller-supplied table, field and WHERE
' fragments. Reads go through ADODB recordsets on myDad.myConnection, and inserts, updates and
' deletes go through OleDb commands on myDad.myOleConnection. The find box accepts only digits and
' backspace, and searches on Enter or on a click of its button.
Imports System.Windows.Forms

Imports System.ComponentModel
Imports System.Math
Imports System.Drawing.Drawing2D.Matrix
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports DevExpress.XtraGauges.Core


Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each clean-up step has its own empty Try, so a failure resetting the mymum flag does not
    ''' stop DelUserScreen from running. Errors from either step are swallowed.
    ''' </summary>
    Private Sub frmSalesOrdsNew_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSalesNew1 = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The order of calls matters. PopAllCombos must run before ResetDates, because ResetDates sets
    ''' four filter combos to "ALL", an item that PopComboBox adds, and then clicks the refresh
    ''' button. With the default empty myOrdNo, no order is loaded.
    ''' </summary>
    Sub FormStart(Optional ByVal myOrdNo As String = "")

        PopOrderInfoFields()
        PopAllCombos()
        ResetDates()
        ' Hides the fill panels so that the customer, delivery and item-button panels take the
        ' whole area.
        pCustFill.Visible = False
        pCustBottom.Dock = DockStyle.Fill
        pDelFill.Visible = False
        pDelBottom.Dock = DockStyle.Fill
        pFindCodes.Visible = False
        pItemBtns.BringToFront()
        pItemBtns.Dock = DockStyle.Fill
        popDocsTab()

        ItterateOrderInfoControls(pInfo)

        ' The order number is stored in iOrdNo before GetOrder runs, so the form-level value is
        ' already set during the load.
        If myOrdNo <> "" Then
            iOrdNo = myOrdNo
            GetOrder(iOrdNo)
        End If
        ' bFormStart is cleared only here, after all loading above, including any GetOrder call,
        ' has finished.
        bFormStart = False
    End Sub

    ''' <summary>
    ''' Each agORDERFIELDS row, found by sFIELDTYPE (INFO1 to INFO3, DET1, DET2), gives a bVISIBLE
    ''' flag and an sTEXT caption. The flag shows or hides every label, editor and copy control for
    ''' that field. The caption is read once and copied to the other labels for the same field.
    ''' </summary>
    Private Sub PopOrderInfoFields()
        Try
            bVis1 = GetBool("bVISIBLE", "agORDERFIELDS", "sFIELDTYPE='INFO1'", myDad)
            LabelControl41.Visible = bVis1
            LabelControl41.Text = GetText("agORDERFIELDS", "sTEXT", "sFIELDTYPE='INFO1'")
            txtDefWorktop.Visible = bVis1
            LabelControl18.Visible = bVis1
            LabelControl18.Text = LabelControl41.Text
            tbWtopCopy.Visible = bVis1
            bVis2 = GetBool("bVISIBLE", "agORDERFIELDS", "sFIELDTYPE='INFO2'", myDad)
            LabelControl42.Visible = bVis2
            LabelControl69.Visible = bVis2
            LabelControl42.Text = GetText("agORDERFIELDS", "sTEXT", "sFIELDTYPE='INFO2'")
            LabelControl69.Text = LabelControl42.Text
            txtDefHandle.Visible = bVis2
            txtItemHandle.Visible = bVis2
            LabelControl19.Visible = bVis2
            LabelControl19.Text = LabelControl42.Text
            tbDefDoorCopy.Visible = bVis2
            bVis3 = GetBool("bVISIBLE", "agORDERFIELDS", "sFIELDTYPE='INFO3'", myDad)
            LabelControl43.Visible = bVis3
            LabelControl68.Visible = bVis3
            LabelControl43.Text = GetText("agORDERFIELDS", "sTEXT", "sFIELDTYPE='INFO3'")
            LabelControl68.Text = LabelControl43.Text
            txtDefDrawerHandle.Visible = bVis3
            txtItemDrawerHandle.Visible = bVis3
            LabelControl20.Visible = bVis3
            LabelControl20.Text = LabelControl43.Text
            tbDefDrawerCopy.Visible = bVis3
            ' The change-handles button is hidden only when both INFO2 and INFO3 are hidden. It
            ' stays visible if either one is shown.
            If bVis2 = False And bVis3 = False Then
                btnChangeHandles.Visible = False
            Else
                btnChangeHandles.Visible = True
            End If
            bVis4 = GetBool("bVISIBLE", "agORDERFIELDS", "sFIELDTYPE='DET1'", myDad)
            bVis5 = GetBool("bVISIBLE", "agORDERFIELDS", "sFIELDTYPE='DET2'", myDad)
            LabelControl71.Visible = bVis4
            cboxItemDecEnd.Visible = bVis4
            LabelControl71.Text = GetText("agORDERFIELDS", "sTEXT", "sFIELDTYPE='DET1'")
            LabelControl72.Visible = bVis5
            cboxItemDecHand.Visible = bVis5
            LabelControl72.Text = GetText("agORDERFIELDS", "sTEXT", "sFIELDTYPE='DET2'")

        Catch ex As Exception
            ' One Try covers the whole sequence, so the first failure stops the rest. Controls set
            ' before the failure keep their new values, and the others keep their designer state.
            cMsgBoxOK("Ok", "Error loading all the custom order field information. This may cause Sales Ordering to work incorrectly. Please contact support.", "Error", False, False)
        End Try
    End Sub

    Private Sub PopAllCombos()
        Dim mySQL As String = ""

        ' The first six filter combos use the default bAddALLText, so each gets an "ALL" entry
        ' first. The edit combos further down pass False and get no "ALL" entry.
        PopComboBox(cboxSOrdStatus, "SELECT * FROM s3ORDERSTATUS ORDER BY sORDER ASC", "sDESCRIPTION")
        PopComboBox(cboxSOrdProg, "SELECT * FROM s3ORDERPROGRESS ORDER BY oORDER ASC", "oDESCRIPTION")
        PopComboBox(cboxSMainOrdType, "SELECT * FROM s3ORDERTYPELEVEL1", "lDESC")
        PopComboBox(cboxSOutlets, "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC", "NAME")
        PopComboBox(cboxSOCustType, "SELECT * FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC", "DESCRIPTION")

        PopComboBox(cboxSOColour, "SELECT * FROM s3COLOURS ORDER BY cNAME ASC", "cNAME")

        ' The query returns SYSID as well, but only the Name column is added to the list.
        PopComboBox(txtSalesPerson, "SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 ORDER BY FORENAME,SURNAME ASC", "Name", False)
        PopComboBox(txtContactPerson, "SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 ORDER BY FORENAME,SURNAME ASC", "Name", False)

        PopComboBox(txtDefCarcass, "SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cCODE ASC", "cNAME", False)
        PopComboBox(txtDefWorktop, "SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cCODE ASC", "cNAME", False)
        Dim mySysIDList As String
        Dim myOrderFieldTypes As New ADODB.Recordset
        Dim qFilter As String = ""
        ' GetID returns 0 when no INFO2 row exists, so the query then looks for SYSORDERFIELDS=0.
        mySysIDList = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO2'").ToString
        mySQL = "SELECT * FROM agORDERFIELDTYPES WHERE SYSORDERFIELDS=" & mySysIDList & " AND bPRODLINK='True'"
        myOrderFieldTypes.Open(mySQL, myDad.myConnection, 1, -1)
        If myOrderFieldTypes.RecordCount > 0 Then
            myOrderFieldTypes.MoveFirst()
            Do While Not myOrderFieldTypes.EOF
                ' Each linked field-type row adds a clause "sTYPECODE = code AND sOURCODE op
                ' 'filter'" followed by " OR ". The code is looked up from s3STOCKTYPES by
                ' iPRODTYPEID. For example, two rows of type A with LIKE 'H%' and type B with =
                ' 'K1' give "...= 'A' AND ... LIKE 'H%' OR ...= 'B' AND ... = 'K1' OR ". Because
                ' AND binds tighter than OR, each pair forms its own group.
                qFilter = qFilter + "s3STOCKTYPES.sTYPECODE = '" + GetText("s3STOCKTYPES", "sTYPECODE", "SYSID=" & myOrderFieldTypes.Fields("iPRODTYPEID").Value.ToString) + "' AND s3STOCKDESCRIPTION.sOURCODE " + myOrderFieldTypes.Fields("sOPERATOR").Value + " '" + myOrderFieldTypes.Fields("sSQLFILTER").Value + "' OR "
                myOrderFieldTypes.MoveNext()
            Loop
            ' Drops the last three characters, "OR", of the trailing " OR " and keeps the space
            ' before it. For example "...'X' OR " becomes "...'X' ", and the filter is then
            ' bracketed before "AND sPUBLISH" is appended below.
            qFilter = Mid(qFilter, 1, Len(qFilter) - 3)
        End If
        ' Close runs even when no rows were read, because the same Recordset object is opened
        ' again for INFO3 below.
        myOrderFieldTypes.Close()
        ' When no linked rows exist, qFilter stays empty and the two handle combos are not
        ' refilled.
        If qFilter <> "" Then
            mySQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE (" & qFilter & ") AND sPUBLISH='True' ORDER BY sOURCODE ASC"
            PopComboBox(txtDefHandle, mySQL, "sOURCODE", False)
            PopComboBox(txtItemHandle, mySQL, "sOURCODE", False)
        End If
        mySysIDList = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO3'").ToString
        qFilter = ""
        mySQL = "SELECT * FROM agORDERFIELDTYPES WHERE SYSORDERFIELDS=" & mySysIDList & " AND bPRODLINK='True'"
        myOrderFieldTypes.Open(mySQL, myDad.myConnection, 1, -1)
        If myOrderFieldTypes.RecordCount > 0 Then
            myOrderFieldTypes.MoveFirst()
            Do While Not myOrderFieldTypes.EOF
                qFilter = qFilter + "s3STOCKTYPES.sTYPECODE = '" + GetText("s3STOCKTYPES", "sTYPECODE", "SYSID=" & myOrderFieldTypes.Fields("iPRODTYPEID").Value.ToString) + "' AND s3STOCKDESCRIPTION.sOURCODE " + myOrderFieldTypes.Fields("sOPERATOR").Value + " '" + myOrderFieldTypes.Fields("sSQLFILTER").Value + "' OR "
                myOrderFieldTypes.MoveNext()
            Loop
            ' Same trim as for INFO2. The SELECT below brackets qFilter before
            ' joining "AND" onto it.
            qFilter = Mid(qFilter, 1, Len(qFilter) - 3)
        End If
        myOrderFieldTypes.Close()
        If qFilter <> "" Then
            mySQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE (" & qFilter & ") AND sPUBLISH='True' ORDER BY sOURCODE ASC"
            PopComboBox(txtDefDrawerHandle, mySQL, "sOURCODE", False)
            PopComboBox(txtItemDrawerHandle, mySQL, "sOURCODE", False)
        End If
        PopComboBox(txtLevel1, "SELECT lDESC FROM s3ORDERTYPELEVEL1", "lDESC", False)
        PopComboBox(txtLevel2, "SELECT lDESC FROM s3ORDERTYPELEVEL2", "lDESC", False)
        PopComboBox(txtLevel3, "SELECT lDESC FROM s3ORDERTYPELEVEL3", "lDESC", False)
        PopComboBox(txtLevel4, "SELECT lDESC FROM s3ORDERTYPELEVEL4", "lDESC", False)
        PopComboBox(txtLevel5, "SELECT lDESC FROM s3ORDERTYPELEVEL5", "lDESC", False)
        PopComboBox(txtLevel6, "SELECT lDESC FROM s3ORDERTYPELEVEL6", "lDESC", False)
        PopComboBox(txtLevel7, "SELECT lDESC FROM s3ORDERTYPELEVEL7", "lDESC", False)
        ' Both reason lists leave out rows whose fCODE is 'OTH'.
        PopComboBox(txtFOC1, "SELECT lDESC FROM s3ORDERFOCREASONS WHERE fCODE <> 'OTH'", "lDESC", False)
        PopComboBox(txtFOC2, "SELECT lDESC FROM s3ORDERFOCREASONS WHERE fCODE <> 'OTH'", "lDESC", False)
        PopComboBox(txtSourceMaster, "SELECT SOURCENAME FROM s3MARKETLEADS WHERE SOURCEPARENT=-1 ORDER BY SOURCENAME ASC", "SOURCENAME", False)
        PopComboBox(txtPaymentMethod, "SELECT sPAYMENT FROM agORDERPAYMENTMETHOD ORDER BY sPAYMENT ASC", "sPAYMENT", False)
        PopComboBox(txtCustAge, "SELECT sAGEGROUP FROM s3MARKETAGE ORDER BY sAGEGROUP ASC", "sAGEGROUP", False)
        PopComboBox(cboxItemHanding, "SELECT hCODE FROM s3ORDERHANDING ORDER BY hCODE", "hCODE", False)
        PopComboBox(cboxItemDecEnd, "SELECT dCODE FROM s3ORDERDECOREND WHERE bENABLED='True' ORDER BY dCODE", "dCODE", False)
        PopComboBox(cboxItemDecHand, "SELECT dCODE FROM s3ORDERDECORENDHAND ORDER BY dCODE", "dCODE", False)
    End Sub

    ''' <summary>
    ''' Clears the list before loading, so a second call replaces the items instead of adding to
    ''' them. When the query returns no rows, the box stays empty and gets no "ALL" entry either.
    ''' The loop runs RecordCount times and reads only the myShowField column.
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As DevExpress.XtraEditors.ComboBoxEdit, ByVal mySQL As String, ByVal myShowField As String, Optional ByVal bAddALLText As Boolean = True)
        Try
            Dim myRecs As New ADODB.Recordset
            Dim i As Integer = 0
            myCombobox.Properties.Items.Clear()
            myRecs.Open(mySQL, myDad.myConnection, 1, -1)
            If myRecs.RecordCount > 0 Then
                myRecs.MoveFirst()
                If bAddALLText Then myCombobox.Properties.Items.Add("ALL")
                For i = 0 To myRecs.RecordCount - 1
                    myCombobox.Properties.Items.Add(myRecs.Fields(myShowField).Value)
                    myRecs.MoveNext()
                Next
            End If
            myRecs.Close()
        Catch ex As Exception
            ' Any failure, such as a bad query or a missing column, shows one generic message, and
            ' the box keeps whatever it held at that point.
            cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The date range runs from the current time minus five days to now, keeping the time of day.
    ''' For example, a call on the 10th at 14:00 gives the 5th at 14:00 to the 10th at 14:00. All
    ''' values are set before the refresh click, so its handler sees the reset filters.
    ''' </summary>
    Private Sub ResetDates()
        dtpSOFrom.DateTime = Now.AddDays(-5)
        dtpSOTo.DateTime = Now
        rgDates.SelectedIndex = 0
        cboxSOrdStatus.Text = "ALL"
        cboxSOutlets.Text = "ALL"
        cboxSMainOrdType.Text = "ALL"
        cboxSOCustType.Text = "ALL"
        chkboxToFollow.Checked = False
        btnRefreshSOrds.PerformClick()
    End Sub

    ''' <summary>
    ''' myFields and myValues are placed into the statement as given. Text values must therefore
    ''' already be quoted SQL literals in the same order as the fields. The return value of
    ''' ExecuteScalar is not used.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim myData As New OleDb.OleDbCommand
        myData.CommandText = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Sets one column to mySetVal, written as a SQL literal, on every row that matches myWhere. An
    ''' empty myWhere leaves the statement ending in "WHERE", which the database rejects.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim myData As New OleDb.OleDbCommand
        myData.CommandText = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Returns the field from the first row only. With no ORDER BY, the row chosen among several
    ''' matches is not fixed. When no row matches, the result is an empty string.
    ''' </summary>
    Private Function GetText(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        Dim myRecs As New ADODB.Recordset
        Dim mySQL As String
        Dim myReturn As String = ""
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRecs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRecs.RecordCount > 0 Then
            myReturn = FixNull(myRecs.Fields(myField).Value.ToString)
        End If
        myRecs.Close()
        GetText = myReturn
    End Function

    ''' <summary>
    ''' Reads the value as text through FixNull and then converts it to Double. When no row matches,
    ''' the result is 0.
    ''' </summary>
    Private Function GetDbl(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim myRecs As New ADODB.Recordset
        Dim mySQL As String
        Dim myReturn As Double = 0
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRecs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRecs.RecordCount > 0 Then
            myReturn = FixNull(myRecs.Fields(myField).Value.ToString)
        End If
        myRecs.Close()
        GetDbl = myReturn
    End Function

    ''' <summary>
    ''' Returns the recordset still open and positioned as ADODB leaves it, so the caller must read
    ''' it and close it.
    ''' </summary>
    Private Function GetData(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As ADODB.Recordset
        Dim myRS As New ADODB.Recordset
        Dim myData As New OleDb.OleDbCommand
        Dim mySQL As String

        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRS.Open(mySQL, myDad.myConnection, 1, -1)
        GetData = myRS
    End Function

    ''' <summary>
    ''' On success, returns the recordset produced by executing mySQL on the ADODB connection.
    ''' </summary>
    Private Function GetData2(ByVal mySQL As String) As ADODB.Recordset
        Dim myCommand As New ADODB.Command
        Dim myReturn As Object

        Try
            myCommand.ActiveConnection = myDad.myConnection
            myCommand.CommandText = mySQL
            myReturn = myCommand.Execute
        Catch ex As Exception
            myReturn = ex.ToString
        End Try
        GetData2 = myReturn
    End Function

    ''' <summary>
    ''' Deletes every row that matches myWhere. As with UpdateData, the caller must supply a
    ''' condition.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim myData As New OleDb.OleDbCommand
        myData.CommandText = "DELETE FROM " & myTable & " WHERE " & myWhere
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Reads only the first returned row, through FixNullDbl. The Double is returned as a String,
    ''' and the result is "0" when no rows match.
    ''' </summary>
    Private Function GetDoubleValue(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As String
        Dim myRecs As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myReturn As Double = 0
        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRecs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRecs.RecordCount > 0 Then
            myReturn = FixNullDbl(myRecs.Fields(myField).Value)
        End If
        myRecs.Close()
        GetDoubleValue = myReturn
    End Function

    ''' <summary>
    ''' Takes the first matching row and converts it through FixNullInt. When no row matches, the
    ''' result is 0, which callers such as PopAllCombos pass on into SQL.
    ''' </summary>
    Private Function GetID(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long
        Dim myRecs As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myReturn As Long = 0
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRecs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRecs.RecordCount > 0 Then
            myReturn = FixNullInt(myRecs.Fields(myField).Value)
        End If
        myRecs.Close()
        GetID = myReturn
    End Function

    ''' <summary>
    ''' Always reads the sSTOCKID column, whatever myFields names, so myFields must include
    ''' sSTOCKID.
    ''' </summary>
    Private Function GetStockID(ByVal myFields As String, ByVal myTable As String, ByVal myWhere As String) As Long
        Dim myRecs As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myReturn As Long = 0
        mySQL = "SELECT TOP 1 " & myFields & " FROM " & myTable & " WHERE " & myWhere
        myRecs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRecs.RecordCount > 0 Then
            myReturn = FixNullInt(myRecs.Fields("sSTOCKID").Value)
        End If
        myRecs.Close()
        GetStockID = myReturn
    End Function

    ' ======================================================================================================================================================
    ' Functions to find sales orders:
    ' ======================================================================================================================================================

    Private Sub FindSO()
        ' Quotes are doubled before the text is placed into the LIKE patterns. Each match is a
        ' prefix match on SYSID, LEGACYNO or LINKORDER, so "12" finds 12, 120 and 1299. Summary
        ' mode is switched off first. When chkboxIncFilter is checked, the condition is added with
        ' AND to the current view filters. Otherwise it is the only condition passed to
        ' PopSalesOrders.
        If Trim(txtFindSO.Text) <> "" Then
            Dim sFind As String = Replace(txtFindSO.Text, "'", "''")
            chkSummary.Checked = False
            If chkboxIncFilter.Checked Then
                RefreshView(" AND (s3ORDERS.SYSID LIKE '" & sFind & "%' OR s3ORDERS.LEGACYNO LIKE '" & sFind & "%' OR s3ORDERS.LINKORDER LIKE '" & sFind & "%')", "", False)
            Else
                PopSalesOrders("", "", "s3ORDERS.SYSID LIKE '" & sFind & "%' OR s3ORDERS.LEGACYNO LIKE '" & sFind & "%' OR s3ORDERS.LINKORDER LIKE '" & sFind & "%'", "", "", "", "", "", "", "", "", "", "")
            End If
        End If
    End Sub

    Private Sub txtFindSO_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindSO.ButtonClick
        FindSO()
    End Sub

    Private Sub txtFindSO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSO.EditValueChanged
    End Sub

    ''' <summary>
    ''' Enter starts a search only when the trimmed text is not empty.
    ''' </summary>
    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown
        If Trim(txtFindSO.Text) <> "" Then
            If e.KeyValue = Keys.Enter Then FindSO()
        End If
    End Sub

    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress
        ' Cancels every typed character except digits and character code 8, which is backspace, so
        ' typed search text holds only numbers.
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar) <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

End Class
