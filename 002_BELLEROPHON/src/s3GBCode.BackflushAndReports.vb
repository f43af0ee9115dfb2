' Back-flushes component stock for order lines, looks up SQL Server schema details, records which
' screens a user has open, and drives report printing, saving and emailing. BackFlushItem walks
' unprocessed order detail rows and finds each row's collated purchase order. It expands the
' ordered item into parts and bill-of-materials rows, reduces range-level stock, and logs every
' movement. CallReport is the shared engine behind PrintReport and SaveReport: it pulls the stored
' layout, loads it into a report form, adds caller parameters and static values, then previews.
' SendReportEmail saves a report through SaveReport, mails the resulting jpeg over SMTP, and can
' also file it in the document store for a campaign. All database access goes through the
' connections held by the frmBellerophon instance passed in.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports BELLEROPHON.TaskManagment
Imports DevExpress.XtraReports.UI
Imports System.Net
Imports System.Net.Mail
Imports ADODB

Partial Module s3GBCode

#Region " Globals "
#End Region

#Region " BackFlush "
    ''' <summary>
    ''' Back-flushes bought-in components for order detail rows selected by myWhere. For each row
    ''' with a purchase order collation, it subtracts the collated NEWQTY from range-level current
    ''' stock, and from allocation for non-stock items. It then writes a stock transaction of type
    ''' myTransType for each change.
    ''' </summary>
    Public Sub BackFlushItem(ByVal myWhere As String, ByRef myDad As frmBellerophon, ByVal myTransType As String)
        Dim myRs As New ADODB.Recordset
        Dim myRsBOM As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sSQL2 As String = ""
        Dim iCount1 As Integer = 0
        Dim iCount2 As Integer = 0
        Dim iCount3 As Integer = 0
        Dim i As Integer = 0
        Dim iCount As Short = 0
        Dim myList As New ListBox
        Dim myCmd As New OleDb.OleDbCommand
        Dim blnIsRV As Boolean = False
        Dim lOrdNo As Long = 0
        Dim iNewQty As Long = 0
        Dim sPONo As String = ""
        Dim rsUpdate As New Recordset
        Dim iCurr As Long
        Dim iAlloc As Long
        Dim iOnOrder As Long
        Dim iNewCurrent As Long
        Dim iNewOrdOnHand As Long
        Dim iNewAlloc As Long
        Dim lTransType As Long

        ' Binding the ADO connection here lets the later rsUpdate.Open calls pass only the SQL
        ' text.
        rsUpdate.ActiveConnection = myDad.myConnection

        Dim myCmd1 As New OleDb.OleDbCommand
        myCmd1.Connection = myDad.myOleConnection
        ' Resolves the transaction type description to its ID once, before the loop. Quotes are
        ' doubled. This call runs before the Try, so a failure here reaches the caller instead of
        ' the error message below.
        myCmd1.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = '" & Replace(myTransType, "'", "''") & "'"
        lTransType = myCmd1.ExecuteScalar
        Try
            ' myWhere is inserted as-is into the WHERE clause, so callers must pass a complete SQL
            ' predicate. Only rows whose sEXPLODED and sBFLUSH are null or 'False' are picked up.
            sSQL = "SELECT * FROM s3ORDERDETAIL WHERE " & myWhere & " AND ISNULL(sEXPLODED,'False')='False' AND ISNULL(sBFLUSH,'False')='False'"
            myRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While Not myRs.EOF
                    ' A POID of 0 means the order line has no collation record, and the whole row
                    ' is skipped.
                    lOrdNo = GetID("POID", "s3POCOLLATION", "ORDDETID=" & myRs.Fields("SYSID").Value.ToString, myDad)
                    If lOrdNo <> 0 Then
                        myList.Items.Clear()
                        ' GetMyParts supplies the stock IDs to expand; each one is queried against
                        ' the bill of materials below.
                        myList = GetMyParts(myRs.Fields("sITEM").Value, myDad)

                        For iCount = 0 To myList.Items.Count - 1

                            sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                            sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                            sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                            sSQL = sSQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                            sSQL = sSQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKDESCRIPTION.sSTOCKTYPE "
                            sSQL = sSQL & "FROM s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                            sSQL = sSQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                            ' Restricts the BOM rows to the current part, to children not flagged
                            ' as made in-house, and to costings in the order row's range. The
                            ' outer joins supply supplier data where it exists.
                            sSQL = sSQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myList.Items.Item(CInt(iCount)).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                            sSQL = sSQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRs.Fields("sRANGE").Value.ToString & ")"

                            myRsBOM.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                            If myRsBOM.RecordCount > 0 Then
                                ' The backflush decision is read from the stock type of the first
                                ' BOM row only, and then applies to every BOM row of this part.
                                blnIsRV = GetBool("bBACKFLUSHTYPE", "s3STOCKTYPES", "SYSID=" & myRsBOM.Fields("sSTOCKTYPE").Value.ToString, myDad)
                                blnIsRV = blnIsRV.ToString
                                If blnIsRV = True Then
                                    myRsBOM.MoveFirst()
                                    While Not myRsBOM.EOF
                                        ' Resetting here means that when no range-level row
                                        ' exists, the update below subtracts zero and the logged
                                        ' values are all zero.
                                        iNewQty = 0 : iCurr = 0 : iAlloc = 0 : iOnOrder = 0 : iNewCurrent = 0 : iNewOrdOnHand = 0 : iNewAlloc = 0 : sPONo = ""
                                        ' Reads the range-level stock row for this stock ID and
                                        ' the order row's range, to capture the before values for
                                        ' the transaction log.
                                        rsUpdate.Open("SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myRsBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myRs.Fields("sRANGE").Value.ToString)
                                        If Not rsUpdate.EOF Then
                                            rsUpdate.MoveFirst()

                                            ' The PO reference logged is the collation's ORDNO.
                                            ' When that gives 0, the supplier reference from
                                            ' s3poMAIN is used instead, matched on pPONO equal to
                                            ' the POID.
                                            myCmd1.CommandText = "SELECT ORDNO FROM s3POCOLLATION WHERE POID = " & lOrdNo
                                            sPONo = FixNullInt(myCmd1.ExecuteScalar)
                                            If sPONo = 0 Then
                                                myCmd1.CommandText = "SELECT PSUPPREF FROM s3poMAIN WHERE pPONO = " & lOrdNo
                                                sPONo = FixNull(myCmd1.ExecuteScalar)
                                            End If
                                            ' The quantity to consume comes from the collation row
                                            ' that matches both this order detail and this stock
                                            ' ID.
                                            iNewQty = GetID("NEWQTY", "s3POCOLLATION", "ORDDETID=" & myRs.Fields("SYSID").Value.ToString & " AND STOCKID=" & myRsBOM.Fields("bSTOCKID").Value.ToString, myDad)
                                            iCurr = rsUpdate.Fields("SCURRENT").Value
                                            iAlloc = rsUpdate.Fields("SALLOCATED").Value
                                            iOnOrder = rsUpdate.Fields("SONORDER").Value
                                            ' Worked example: current 50 and NEWQTY 8 give a
                                            ' logged new current of 42. On-order is logged
                                            ' unchanged, and allocation stays unchanged unless the
                                            ' non-stock branch below adjusts it.
                                            iNewCurrent = iCurr - iNewQty
                                            iNewOrdOnHand = iOnOrder
                                            iNewAlloc = iAlloc
                                        End If
                                        rsUpdate.Close()
                                        ' The decrement is done in SQL relative to the stored
                                        ' value rather than by writing iNewCurrent back. Any
                                        ' change made since the read above is therefore kept.
                                        sSQL2 = "UPDATE s3STOCKRANGELEVELS SET sCURRENT=sCURRENT - " & iNewQty.ToString & " WHERE sSTOCKID=" & myRsBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myRs.Fields("sRANGE").Value.ToString
                                        myCmd.CommandText = sSQL2
                                        myCmd.Connection = myDad.myOleConnection
                                        myCmd.ExecuteScalar()

                                        ' Items that IsStockItem rejects also release allocation
                                        ' by the same quantity. For example, allocation 10 and
                                        ' quantity 8 leave 2, which is also the value logged.
                                        If Not IsStockItem(myRsBOM.Fields("bSTOCKID").Value.ToString, myRs.Fields("sRANGE").Value.ToString, myDad) Then
                                            sSQL2 = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED - " & iNewQty.ToString & " WHERE sSTOCKID=" & myRsBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myRs.Fields("sRANGE").Value.ToString
                                            myCmd.CommandText = sSQL2
                                            myCmd.Connection = myDad.myOleConnection
                                            myCmd.ExecuteScalar()
                                            iNewAlloc = iAlloc - iNewQty
                                        End If
                                        ' Records the before and after values for current,
                                        ' allocated and on-order stock, together with the
                                        ' quantity, under the resolved transaction type.
                                        logTransaction(myRsBOM.Fields("bSTOCKID").Value, myRs.Fields("sRANGE").Value, lTransType, myDad, sPONo, iCurr, iNewCurrent, iAlloc, iNewAlloc, iOnOrder, iNewOrdOnHand, iNewQty, 0, 0, "")
                                        myRsBOM.MoveNext()
                                    End While
                                End If
                            End If
                            ' Closed after every part, whether or not it returned rows, so the
                            ' same recordset object can be reopened for the next part.
                            myRsBOM.Close()
                        Next
                    End If
                    myRs.MoveNext()
                End While
            End If
            myRs.Close()
        Catch
            ' Any error stops the remaining rows with a single message. Updates already executed
            ' stay applied, because no transaction wraps them.
            cMsgBoxOK("Ok", "Error on Back Flush for Order.", "Error", False, False)
        End Try
    End Sub
#End Region

#Region " GetTableKeyColumn "

    ''' <summary>
    ''' Finds the column names of sTable that appear in index keys with indid 1, meaning the
    ''' clustered index, using the SQL Server catalog views. ExecuteScalar returns only the first
    ''' column found, so a multi-column key yields one name. On error the function shows a message
    ''' and returns "".
    ''' </summary>
    Public Function GetPrimaryKeyColumnOFTable(ByVal sTable As String, ByVal myDad As frmBellerophon) As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim sSQL As String = "SELECT name FROM sys.syscolumns WHERE (id IN (SELECT " & _
                             " id  FROM sys.sysobjects  WHERE   (name = '" + Replace(sTable, "'", "''") + "'))) AND (colid IN (SELECT " & _
                             "    SIK.colid  FROM   sys.sysindexkeys AS SIK INNER JOIN " & _
                             " sys.sysobjects AS SO ON SIK.id = SO.id  WHERE   (SIK.indid = 1) AND (SO.name = '" + Replace(sTable, "'", "''") + "')))"
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        Try
            GetPrimaryKeyColumnOFTable = myCmd.ExecuteScalar
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error retrieving the primary key column for the table " & sTable & ".", "Error", False, False)
            GetPrimaryKeyColumnOFTable = ""
        End Try
    End Function

#End Region

#Region " Functions used "

    ''' <summary>
    ''' Rounds any fractional value up to the next whole number, using the current culture's decimal
    ''' separator to split the text form. Example: 2.3 becomes "2.3". The separator is at position
    ''' 2, so the fraction 0.3 and the whole part 2 are read. The increment 0.7 then brings the
    ''' result to 2 + 0.3 + 0.7 = 3.
    ''' </summary>
    Public Function RoundUp(ByVal myVal As Double) As Integer
        Dim iPos As Integer = 0
        Dim iRet As Integer = 0
        Dim myDec As Double
        Dim iNum As Integer
        RoundUp = 0
        iPos = InStr(myVal.ToString, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, CompareMethod.Text)
        If iPos <> 0 Then
            myDec = CDbl(Mid(myVal.ToString, iPos, Len(myVal.ToString)))
            iNum = CInt(Left(myVal.ToString, iPos - 1))
            Dim myAdd As Double = 1 - myDec
            myVal = myVal + myAdd
            iRet = iNum + myDec + myAdd
            RoundUp = iRet
        Else
            ' Text with no separator means a whole value, which is converted directly.
            RoundUp = CInt(myVal)
        End If
    End Function

#End Region

    ' Role: Returns the recordset containing the table columns of a give table name.
    Function ReturnTableDetails(ByVal sTableName As String, ByRef myDad As frmBellerophon) As ADODB.Recordset
        ' Returns an open recordset of information_schema.columns rows for any table of this name
        ' in any schema. The caller owns it and must close it.
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = "select * from information_schema.columns where table_name='" & Replace(sTableName, "'", "''") & "'"
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Return rs
    End Function

    ''' <summary>
    ''' key_column_usage lists the columns of primary, foreign and unique key constraints on the
    ''' named table. The open recordset returned is owned by the caller.
    ''' </summary>
    Function ReturnTableKeyDetails(ByVal sTableName As String, ByRef myDad As frmBellerophon) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = "select * from information_schema.key_column_usage where table_name='" & Replace(sTableName, "'", "''") & "'"
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Return rs
    End Function

#Region " Email Alerts "

    ''' <summary>
    ''' Reads the BEMAIL flag for one task administration row; FixNullBool converts the scalar to a
    ''' Boolean.
    ''' </summary>
    Function emailEnabled(ByVal taskID As Integer, ByRef myDad As frmBellerophon) As Boolean

        Dim objCmd As New System.Data.OleDb.OleDbCommand

        objCmd.Connection = myDad.myOleConnection
        objCmd.CommandText = "SELECT BEMAIL FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskID

        Return FixNullBool(objCmd.ExecuteScalar())
    End Function

#End Region

#Region " Report Functions "

    ''' <summary>
    ''' Parses a comma-separated parameter definition. Elements 0 and 1 are ignored, and elements 2
    ''' to 6 are table, actual field, form field, operation and type. Everything from element 7
    ''' onwards is joined back without commas. Example: "a,b,T,F1,F2,=,N,1,000" gives sValue "1000".
    ''' Input with fewer than seven elements raises an index error.
    ''' </summary>
    Function GetParameter(ByVal sParam As String) As Parameter
        Dim arrParam() As String
        Dim iCount As Integer
        GetParameter = New Parameter
        arrParam = Split(sParam, ",")
        GetParameter.sTable = arrParam(2)
        GetParameter.sActField = arrParam(3)
        GetParameter.sFrField = arrParam(4)
        GetParameter.sOperation = arrParam(5)
        GetParameter.sType = arrParam(6)
        For iCount = 7 To arrParam.Length - 1
            GetParameter.sValue = GetParameter.sValue & arrParam(iCount)
        Next
    End Function

#End Region

#Region " Screen Logging "

    ' Manage user-screen usage
    ' Role: add record into user's screen history.
    Function LogUserScreen(ByVal iUserID As Long, ByVal sModule As String, ByVal sScreen As String, ByRef myDad As frmBellerophon) As Long
        ' Returns 0 in the help-desk build. Otherwise it returns the new seed used as the row key.
        ' Insert errors are swallowed, so a nonzero result does not prove the row was written.
        LogUserScreen = 0
        If Not cnstbHelpDeskVer Then
            LogUserScreen = GetNewSeed(myDad)
            Dim myCmd As New OleDb.OleDbCommand
            myCmd.Connection = myDad.myOleConnection
            Dim sSQL As String = _
                "INSERT INTO agUSERINSCREENS (SYSUSERINSCREENS,iUSERID,vMODULE,vSCREEN,dDATETIMEIN) " & _
                "VALUES ("
            sSQL = sSQL & LogUserScreen.ToString & ","
            sSQL = sSQL & iUserID.ToString & ",'"
            sSQL = sSQL & CheckString(sModule) & "','"
            sSQL = sSQL & CheckString(sScreen) & "','"
            ' The entry time is stored as text in month/day/year form to the minute.
            sSQL = sSQL & Format(Now, "MM/dd/yyyy HH:mm") & "')"
            myCmd.CommandText = sSQL
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
    End Function

    ' Role: delete record from user's screen history.
    Sub DelUserScreen(ByVal iID As Long, ByRef myDad As frmBellerophon, Optional ByVal iUserID As Long = 0)
        ' A nonzero iUserID deletes every screen row for that user and ignores iID. Otherwise only
        ' the row with key iID is removed.
        If Not cnstbHelpDeskVer Then
            Dim myCmd As New OleDb.OleDbCommand
            myCmd.Connection = myDad.myOleConnection
            Dim sSQL As String = ""
            If iUserID <> 0 Then
                sSQL = "DELETE FROM agUSERINSCREENS WHERE iUSERID=" & iUserID.ToString
            Else
                sSQL = "DELETE FROM agUSERINSCREENS WHERE SYSUSERINSCREENS=" & iID.ToString
            End If
            myCmd.CommandText = sSQL
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

#Region " Call Report "

    ''' <summary>
    ''' Looks up the report by file name, writes its stored layout to disk, and loads it into
    ''' frmReports2 with the print, dialog, save and printer options. It then adds the caller's
    ''' parameters as constraint and select rows, overrides matching static values, and calls
    ''' PreviewReport.
    ''' </summary>
    Private Sub CallReport(ByVal sRepName As String, _
                           ByVal arrParam As Array, _
                           ByVal blnPrint As Boolean, _
                           ByVal blnPrintDiag As Boolean, _
                           ByVal blnSave As Boolean, _
                           ByVal sSavePath As String, _
                           ByVal myDad As frmBellerophon, _
                           ByVal arrStatic As Array, _
                           Optional ByVal sPrinterName As String = "")

        Dim sFILE As String = cnstFILEPATH & sRepName
        Dim blnCont As Boolean = True
        Dim iCount As Integer = 0
        Dim sSQL As String = ""
        Dim myCmd As New OleDb.OleDbCommand
        Dim lId As Object
        Dim blnError As Boolean
        Dim myReport As DevExpress.XtraReports.UI.XtraReport
        Dim myReports As frmReports2
        Dim iIndex As Integer
        Dim myParamFields As ArrayList
        Dim myWhere As String
        Dim rowDef As DataRow
        Dim myParam As Parameter
        Dim iConform As Integer
        Dim rowConform As DataRow
        Dim rowSelect As DataRow
        Dim blnExists As Boolean
        Dim iSub As Integer
        Dim iSubS As Integer
        Dim myStatic As StaticValue
        Try
            ' A report file name not found in agREPORTS stops the call with a message, and nothing
            ' is loaded.
            sSQL = "SELECT SYSREPORTS FROM agREPORTS WHERE sFILENAME='" & Replace(sRepName, "'", "''") & "'"
            myCmd.CommandText = sSQL
            myCmd.Connection = myDad.myOleConnection
            lId = myCmd.ExecuteScalar
            If lId Is Nothing Then
                blnCont = False
                cMsgBoxOK("OK", "Could not find the specified report", "Error", False, False)
            Else
                ' The layout blob is written to cnstFILEPATH plus the report name and then read
                ' back from that file.
                GetFileFromDB("iREPORT", "agREPORTS", "SYSREPORTS=" & lId.ToString, sFILE, myDad)
                myReport = New DevExpress.XtraReports.UI.XtraReport
                myReport.LoadLayout(sFILE)
                ' The Tag holds "id,name" for the loaded report.
                myReport.Tag = lId.ToString & "," & sRepName

                myReports = New frmReports2
                myReports.myDad = myDad
                myReports.blnCall = True
                myReports.blnPrint = blnPrint
                myReports.blnPrintDiag = blnPrintDiag
                myReports.sPrinterName = sPrinterName
                myReports.blnSaveFile = blnSave
                myReports.sSavePath = sSavePath
                myReports.myReport = myReport
                ' The parameter, constraint and static tables used below are those on the form
                ' after BuildReport has run.
                myReports.BuildReport()
                myWhere = ""
                If arrParam.Length > 0 Then
                    myWhere = " WHERE "
                End If
                blnError = False
                iCount = 0
                Dim arrOFields As New ArrayList
                For iIndex = 0 To myReports.myReportParamTable.Rows.Count - 1
                    rowDef = myReports.myReportParamTable.Rows(iIndex)
                    arrOFields.Add(rowDef("sACTFIELDNAME"))
                Next

                While iCount < arrParam.Length And Not blnError

                    myParam = CType(arrParam(iCount), Parameter)

                    ' A parameter with any of these five fields unset is skipped without any
                    ' message.
                    If Not myParam.sActField Is Nothing And _
                            Not myParam.sOperation Is Nothing And _
                            Not myParam.sTable Is Nothing And _
                            Not myParam.sValue Is Nothing And _
                            Not myParam.sFrField Is Nothing Then

                        iConform = 0
                        If myReports.myConstraintFieldTable.Rows.Count > 0 Then
                            ' Formula IDs continue from the last constraint row. For example, a
                            ' last ID of 4 gives 5, and an empty table gives 0. The same ID links
                            ' the constraint row, the select row and arrParamFormIDs.
                            iConform = myReports.myConstraintFieldTable.Rows(myReports.myConstraintFieldTable.Rows.Count - 1)("Formula ID") + 1
                        End If

                        rowConform = myReports.myConstraintFieldTable.NewRow
                        rowSelect = myReports.mySelectTable.NewRow

                        rowConform("Operation") = myParam.sOperation
                        rowConform("Formula ID") = iConform
                        rowConform("Field") = myParam.sFrField
                        rowConform("Act Field") = myParam.sActField
                        rowConform("Table") = myParam.sTable
                        rowConform("Operation") = myParam.sOperation

                        rowSelect("Operation") = myParam.sOperation
                        rowSelect("Value") = myParam.sValue
                        rowSelect("Formula ID") = iConform
                        rowSelect("Subject Field") = myParam.sFrField

                        myReports.myConstraintFieldTable.Rows.Add(rowConform)
                        myReports.mySelectTable.Rows.Add(rowSelect)
                        myReports.arrParamFormIDs.Add(iConform)

                    End If

                    iCount += 1
                End While

                If blnError Then
                    cMsgBoxOK("OK", "Please fill in all parameter values.", "Error", False, False)
                Else

                    If Not arrStatic Is Nothing Then
                        'List of Static Values
                        iSub = 0
                        iSubS = 0
                        blnExists = False
                        For iSub = 0 To arrStatic.Length - 1
                            myStatic = CType(arrStatic(iSub), StaticValue)
                            iSubS = 0
                            blnExists = False
                            ' Each static value updates only the first row with a matching
                            ' SYSREPORTSTATIC ID. IDs with no row are ignored.
                            While iSubS < myReports.myStaticTable.Rows.Count And Not blnExists
                                If myReports.myStaticTable.Rows(iSubS)("SYSREPORTSTATIC") = myStatic.ID Then
                                    myReports.myStaticTable.Rows(iSubS)("Value") = myStatic.Value
                                    blnExists = True
                                End If
                                iSubS += 1
                            End While
                        Next
                    End If
                    ' The flags set earlier determine whether the preview prints, shows a dialog
                    ' or saves to sSavePath.
                    myReports.PreviewReport()
                End If
            End If
        Catch
            cMsgBoxOK("OK", "There was an error calling the report", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Prints through CallReport, with the print dialog shown by default and no file saved.
    ''' </summary>
    Sub PrintReport(ByVal sRepName As String, _
                    ByVal arrParam As Array, _
                    ByVal myDad As frmBellerophon, _
                    Optional ByVal arrStatic As Array = Nothing, _
                    Optional ByVal blnShowDiag As Boolean = True, _
                    Optional ByVal sPrinterName As String = "")
        CallReport(sRepName, arrParam, True, blnShowDiag, False, Nothing, myDad, arrStatic, sPrinterName)
    End Sub : 'PrintReport

    ''' <summary>
    ''' Saves through CallReport to sPath without printing.
    ''' </summary>
    Sub SaveReport(ByVal sRepName As String, _
                   ByVal arrParam As Array, _
                   ByVal sPath As String, _
                   ByVal myDad As frmBellerophon, _
                   Optional ByVal arrStatic As Array = Nothing)
        CallReport(sRepName, arrParam, False, False, True, sPath, myDad, arrStatic, "")
    End Sub : 'SaveReport

    ''' <summary>
    ''' Saves the report, mails the jpeg produced next to the saved path, and, when bCampaigns is
    ''' set, stores the same file as a campaign document for the customer.
    ''' </summary>
    Sub SendReportEmail(ByVal sRepName As String, _
                        ByVal arrParam As Array, _
                        ByVal sEmailSend As String, _
                        ByVal sEmailFrom As String, _
                        ByVal myDad As frmBellerophon, _
                        Optional ByVal bCampaigns As Boolean = False, _
                        Optional ByVal campaignID As Integer = 0, _
                        Optional ByVal custID As Integer = 0)


        Dim bTest As Boolean = True
        Dim attach As System.Net.Mail.Attachment
        Dim campName As String
        Dim custNo As Integer
        Dim emailAddresses As System.Net.Mail.MailAddressCollection = New System.Net.Mail.MailAddressCollection
        Dim objMsg As New System.Net.Mail.MailMessage
        Dim objMail As New SmtpClient
        Dim subject As String = sRepName
        Dim sEmail As String = sEmailSend
        Try
            With objMsg
                ' MailAddressCollection.Add accepts a comma-separated list, so sEmailSend can name
                ' several recipients.
                .To.Add(sEmail)
                .From = New MailAddress(sEmailFrom)
                .Subject = subject
                .IsBodyHtml = False      ' True: format with html tags

                ' The attachment path assumes saving to cnstFILEPATH plus sRepName produces a file
                ' with ".jpeg" appended. If no such file exists, the Attachment constructor throws
                ' and no mail is sent.
                SaveReport(sRepName, arrParam, cnstFILEPATH & sRepName, myDad, Nothing)
                attach = New System.Net.Mail.Attachment(cnstFILEPATH & sRepName & ".jpeg")
                .Attachments.Add(attach)
            End With
            ' Authenticates to the SMTP server as the Windows user running the program.
            objMail.Credentials = CredentialCache.DefaultNetworkCredentials
            ' The mail server name is looked up once from S3EMAILVALUES and then kept in
            ' cnstMailServer for later sends.
            If cnstMailServer = "" Then
                cnstMailServer = GetText("EVALUE", "S3EMAILVALUES", "EVALUE is not null", myDad)
            End If
            objMail.Host = cnstMailServer
            objMail.Send(objMsg)

            ' Campaign filing happens only after a successful send, so a mail failure never
            ' creates a document row.
            If bCampaigns = True Then
                Dim docID As Integer
                Dim myCmd As New OleDb.OleDbCommand
                myCmd.Connection = myDad.myOleConnection
                custNo = GetID("CUSTOMERNO", "S3CUSTOMER", "SYSID = " & custID, myDad)
                docID = GetNewSeed(myDad)
                campName = GetText("SCAMPAIGNNAME", "AGCAMPAIGNS", "SYSCAMPAIGNID = " & campaignID, myDad)

                Dim strPath As String = cnstFILEPATH & sRepName & ".jpeg"
                Dim strParts() As String = strPath.Split("\")
                ' Keeps only the text after the last backslash. For example, "C:\Rep\Sales.jpeg"
                ' becomes "Sales.jpeg".
                strPath = strParts.GetValue(strParts.GetLength(0) - 1)

                ' The extension starts at the first dot, so "My.Sales.jpeg" gives ".Sales.jpeg".
                Dim strExt As String = strPath.Substring(strPath.IndexOf("."), strPath.Length - strPath.IndexOf("."))
                Dim iRev As Integer = getNextRevisionNumber(strPath, myDad, custNo)

                ' A returned revision of 0 is stored as 1.
                If iRev = 0 Then
                    iRev = iRev + 1
                End If
                ' Upload to DB
                Dim sSQLDoc As String = "INSERT INTO AGDOCUMENTSTORE " & _
                        "(SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID) "
                ' The row is filed under category 'Campaign', with the campaign name as refNum and
                ' the customer number as linkID. The file bytes are added afterwards by
                ' PutFileIntoDB.
                sSQLDoc = sSQLDoc & "VALUES (" & docID & ",'" & CheckString(strPath) & "', '" & strExt & "', " & iRev & ", '" & Format(DateTime.Now, "MM/dd/yyyy H:mm") & "', '" & myDad.UserId & "', 'Campaign', '" & CheckString(campName) & "', '" & custNo & "')"
                myCmd.CommandText = sSQLDoc
                Try
                    myCmd.ExecuteScalar()
                    PutFileIntoDB("rDocument", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & docID, cnstFILEPATH & sRepName & ".jpeg", myDad)
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error storing the campaign document.", "Error", False, False)
                End Try

            End If

        Catch ex2 As Exception
            cMsgBoxOK("OK", "There was an error sending the report email.", "Error", False, False)
        Finally
            ' Disposing the message also releases the attachment's file handle, which matters when
            ' the same jpeg is saved again later.
            objMsg.Dispose()
            objMail.Dispose()
        End Try
    End Sub

#End Region

End Module
