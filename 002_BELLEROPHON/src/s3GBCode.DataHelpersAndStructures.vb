' Runs database writes built from caller-supplied SQL fragments, uploads a file to a field with
' retries, numbers stored document revisions, checks product activation, propagates an order's
' status to its linked internal orders, sets the module date formats, sorts list view columns, and
' declares plain record structures. InsertData, UpdateData and DeleteData paste their fragments
' verbatim into one statement and execute it on myOleConnection. ChangeLinkedInternalOrds chains
' those writes with GetID, GetText and GetBool lookups. setDateFormat fills cnstDTBOUTFORMAT and
' cnstDTBINFORMAT, and ChangeLinkedInternalOrds formats dates with cnstDTBINFORMAT, so
' setDateFormat has to run first. CheckActivated sets the module flag cnstbACTIVATED only on
' success.
Imports System.Data.OleDb
Imports System.Threading
Imports ADODB
Imports System.IO
Imports System.Net
Imports System.Text


Partial Module s3GBCode

    '----------------------------------------------------------------
    'Put file to database.
    '-----------------------------------------------------------------

    Public Sub PutFileIntoDBTry10Times(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByVal myFilename As String, ByRef myMain As frmBellerophon, Optional ByVal iCount As Integer = 0)
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myStream As New ADODB.Stream
        Dim myErr As Exception

        ' iCount counts attempts. The first call raises it from 0 to 1, and each failure recurses
        ' while it is below 10, so the file is tried at most ten times before the final message.
        iCount += 1
        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        ' Only failures while loading or saving the file are retried. An error from this Open
        ' propagates to the caller.
        myRs.Open(mySQL, myMain.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        If (myRs.RecordCount > 0) Then
            Try
                myStream.Type = ADODB.StreamTypeEnum.adTypeBinary
                myStream.Open()
                myStream.LoadFromFile(myFilename)

                ' Read with no argument reads the whole stream into the field.
                myRs.Fields(myField).Value = myStream.Read
                myRs.Update()

            Catch myErr

                If iCount < 10 Then
                    ' The retry opens its own recordset and stream. This call's recordset and
                    ' stream stay open until the retry returns and the lines below close them.
                    Call PutFileIntoDBTry10Times(myField, myTable, myWhere, myFilename, myMain, iCount)
                Else
                    Call cMsgBoxOK("Ok", "Unable to Put the File.", "Error", False, False)
                End If

            End Try

        Else
            Call cMsgBoxOK("Ok", "Nowhere to Put the File.", "Error", False, False)
        End If

        myRs.Close()
        If myStream.State = ObjectStateEnum.adStateOpen Then
            myStream.Close()
        End If
        myStream = Nothing

    End Sub

    '-----------------------------------------------------------------------
    'Gets the next revision number of a stored document
    '-----------------------------------------------------------------------
    Public Function getNextRevisionNumber(ByVal fileName As String, ByVal myDad As frmBellerophon, Optional ByVal custID As Integer = 0) As Integer
        ' Returns 0 when no stored document has this name (restricted to LINKID when custID is
        ' non-zero); otherwise it returns the highest REVISION plus 1. Example: existing revisions
        ' 0, 1 and 2 give 3.
        Dim myCmd As New OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        Dim iRtnVal As Integer

        ' OleDb binds parameters by position, so this single value fills the one ? in whichever
        ' query is set below. If() replaces a Nothing name with an empty string.
        myCmd.Parameters.AddWithValue("@RNAME", If(fileName, ""))

        If custID = 0 Then
            myCmd.CommandText = "SELECT count(REVISION) FROM AGDOCUMENTSTORE WHERE RNAME = ?"
            ' The count is checked first because MAX over no rows returns NULL, and adding 1 to
            ' that cannot become an Integer.
            If myCmd.ExecuteScalar > 0 Then
                myCmd.CommandText = "SELECT MAX(REVISION) FROM AGDOCUMENTSTORE WHERE RNAME = ?"
                iRtnVal = CInt(myCmd.ExecuteScalar + 1)
            Else
                iRtnVal = 0
            End If
        Else
            ' custID is spliced in as a number; only the name goes through the parameter.
            myCmd.CommandText = "SELECT count(REVISION) FROM AGDOCUMENTSTORE WHERE RNAME = ? AND LINKID = " & CStr(custID)
            If myCmd.ExecuteScalar > 0 Then
                myCmd.CommandText = "SELECT MAX(REVISION) FROM AGDOCUMENTSTORE WHERE RNAME = ? AND LINKID = " & CStr(custID)
                iRtnVal = CInt(myCmd.ExecuteScalar + 1)
            Else
                iRtnVal = 0
            End If
        End If

        Return iRtnVal
    End Function

    '-----------------------------------------------------------------------
    'Inserts data
    '-----------------------------------------------------------------------
    Public Sub InsertData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String, ByRef myMain As frmBellerophon)
        Dim myCmd As OleDbCommand
        Dim mySQL As String

        ' Both lists are inserted verbatim, so text values must carry their own quotes. Example:
        ' InsertData("T", "A,B", "1,'x'", main) runs "INSERT INTO T (A,B) VALUES (1,'x')".
        mySQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        myCmd = New OleDbCommand()
        myCmd.CommandText = mySQL
        myCmd.Connection = myMain.myOleConnection

        ' ExecuteScalar runs the statement; its result is ignored.
        Call myCmd.ExecuteScalar()

    End Sub

    '-----------------------------------------------------------------------
    'Updates Data
    '-----------------------------------------------------------------------
    Public Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String, ByRef myMain As frmBellerophon)
        Dim myCmd As OleDbCommand
        Dim mySQL As String

        ' Sets one column. mySetVal is used verbatim, so callers pass quoted text or the literal
        ' NULL, as ChangeLinkedInternalOrds does.
        mySQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myCmd = New OleDbCommand()
        myCmd.CommandText = mySQL
        myCmd.Connection = myMain.myOleConnection
        Call myCmd.ExecuteScalar()
    End Sub


    '--------------------------------------------------------------------------
    'deletes data
    '---------------------------------------------------------------------------

    Public Sub DeleteData(ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon)
        Dim myCmd As OleDbCommand
        Dim mySQL As String

        ' Every row matching myWhere is removed.
        mySQL = "DELETE FROM " & myTable & " WHERE " & myWhere

        myCmd = New OleDbCommand()
        myCmd.CommandText = mySQL
        myCmd.Connection = myMain.myOleConnection

        Call myCmd.ExecuteScalar()

    End Sub

    '----------------------------------------------------------------
    'Get External IP Address
    '----------------------------------------------------------------
    Public Function GetExternalIP(ByVal Provider As String) As String
        ' Sends a GET to the Provider address and returns the whole response body, read as UTF-8,
        ' without trimming or parsing. Any failure returns an empty string.
        Dim strResponse As String = ""
        Try
            Dim request As HttpWebRequest = HttpWebRequest.Create(Provider)
            Dim response As HttpWebResponse = request.GetResponse()
            Dim rStream As System.IO.Stream = response.GetResponseStream()
            Dim sRead As New StreamReader(rStream, Encoding.UTF8)
            strResponse = sRead.ReadToEnd()
            rStream.Close()
            response.Close()
        Catch ex As Exception
        End Try

        Return strResponse
    End Function

    '-----------------------------------------------------------------
    'GET NumbeR
    '-----------------------------------------------------------------
    Function GenRandomNum() As Integer
        Dim lRtnVal As Integer = 0
        Dim iMilliSecs As Integer

        iMilliSecs = Now.Millisecond

        ' Randomize with no argument seeds the generator from the system timer.
        Randomize()

        ' A random whole number from 1 to 100000 is multiplied by the current millisecond (0–999).
        ' Example: 42317 at millisecond 250 gives 10,579,250. The result is 0 whenever the
        ' millisecond is 0, and the largest value, 99,900,000, fits in an Integer.
        lRtnVal = CInt(Int(100000 * Rnd() + 1)) * iMilliSecs

        Return (lRtnVal)


    End Function

    '-----------------------------------------------------------------
    'Check to see if key is correct
    '-----------------------------------------------------------------
    Public Function CheckActivated(ByRef myMain As frmBellerophon) As Boolean
        Dim bRtnVal As Boolean = False
        Dim sSQL As String = ""
        Dim myCmd As New OleDbCommand
        Dim encComputerCode As String = ""
        Dim ddComputerCode As Integer = 0

        Dim encActivation As String = ""
        Dim ddActivation As String = ""

        myCmd.Connection = myMain.myOleConnection

        ' The encrypted computer code is read from the s3GBDBVARS row with iROW 300, and the
        ' activation value from the row with iROW 301 below. A failed read leaves the value empty.
        sSQL = "SELECT sROW FROM s3GBDBVARS WHERE iROW=" & 300
        myCmd.CommandText = sSQL
        Try
            encComputerCode = FixNull(myCmd.ExecuteScalar)
        Catch ex As Exception
        End Try

        sSQL = "SELECT sROW FROM s3GBDBVARS WHERE iROW=" & 301
        myCmd.CommandText = sSQL
        Try
            encActivation = FixNull(myCmd.ExecuteScalar)
        Catch ex As Exception
        End Try

        ' Both stored values must be present; otherwise the function returns False without
        ' decrypting.
        If encComputerCode <> "" And encActivation <> "" Then
            Try
                ' The decrypted computer code must parse as an integer, because it is the key
                ' DecryptActive uses on the activation value. A parse or decrypt failure falls
                ' into the Catch and leaves the result False.
                ddComputerCode = CInt(Decrypt(encComputerCode))
                ddActivation = DecryptActive(encActivation, ddComputerCode)
                ' Only an exact match with the fixed marker text counts as activated. A mismatch
                ' leaves cnstbACTIVATED as it was.
                If ddActivation = "ARGOSUCC1" Then
                    bRtnVal = True
                    cnstbACTIVATED = True
                End If

            Catch ex As Exception
            End Try
        End If

        Return bRtnVal
    End Function

    '-----------------------------------------------------------------------------
    'Overriding Explode if Item is bought in and part item has an alternative
    '-----------------------------------------------------------------------------
    Public Function SwapBoughtInItemOnExplode(ByVal myOrdDetID As String, ByVal myStockID As String, ByRef myMain As frmBellerophon, Optional ByVal myParentStockID As String = "") As Long
        ' Follows a chain of lookups. The order detail's sDECOREND row must exist and have
        ' bSWAPTYPEBOUGHTIN set. The parent stock id defaults to the detail's sITEM. The
        ' bill-of-materials row for that parent and child must have bSWAPITEM set. The function
        ' then returns that row's bSWAPSTOCKID. Any failed step or error returns 0.
        Dim myAltStock As Long = 0
        Dim mySQL As String = ""
        Dim mySYSID As Long = 0
        Dim bIsBoughtIn As Boolean = False
        Dim myErr As Exception
        Dim myItem As Long

        Try
            'Bought In Item????
            mySYSID = GetID("sDECOREND", "s3ORDERDETAIL", "SYSID=" & myOrdDetID, myMain)

            ' A decor-end id of 0 is treated as "none", and no swap is looked up.
            If mySYSID <> 0 Then

                bIsBoughtIn = GetBool("bSWAPTYPEBOUGHTIN", "s3ORDERDECOREND", "SYSID=" & mySYSID.ToString(), myMain)

                If bIsBoughtIn = True Then

                    If myParentStockID = "" Then
                        myItem = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & myOrdDetID, myMain)
                        myParentStockID = myItem.ToString
                    End If

                    ' Both ids are spliced unquoted into the condition, so they must be numeric
                    ' text.
                    If GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & myParentStockID & " AND bCHILD=" & myStockID, myMain) = True Then
                        myAltStock = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & myParentStockID & " AND bCHILD=" & myStockID, myMain)
                    End If

                End If

            End If

        Catch myErr

        End Try

        Return myAltStock

    End Function
    '-----------------------------------------------------------------------------------------
    'Check to see if Part Item is made in
    '-----------------------------------------------------------------------------------------
    Public Function IsItemMadeIn(ByVal myStockID As String, ByRef myMain As frmBellerophon) As Boolean


        Dim myBool As Boolean = False
        Dim mySQL As String = ""
        Dim myCmd As New OleDbCommand

        myCmd.Connection = myMain.myOleConnection
        ' ISNULL turns a NULL sMADEIN into the text 'False', which CType converts to False.
        ' myStockID is spliced in unquoted.
        mySQL = "SELECT ISNULL(sMADEIN,'False') AS MADEIN FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & myStockID

        myCmd.CommandText = mySQL

        Try
            ' When no row matches, ExecuteScalar returns Nothing, which CType converts to False.
            ' Conversion or query errors also leave False.
            myBool = CType(myCmd.ExecuteScalar, Boolean)

        Catch myErr As Exception

        End Try

        Return myBool

    End Function
    '-----------------------------------------------------------------------
    'Change Linked Internal orders status to the same status as main order
    '-------------------------------------------------------------------------
    Public Sub ChangeLinkedInternalOrds(ByVal myMainOrd As String, ByVal bNullDate As Boolean, ByRef myMain As frmBellerophon)
        ' For each order whose LINKORDER is myMainOrd, looks up that order's level-3 order type.
        ' If the type's bLINKAUTOCHANGE is set, the linked order receives the main order's status.
        ' It then either copies the main order's actual date and schedule route (bNullDate False)
        ' or clears the date and deletes its schedule route rows (bNullDate True).
        Dim myErr As Exception
        Dim mySQL As String
        Dim myRs As ADODB.Recordset
        Dim myOrdTypeID As Long
        Dim myOrdType As String
        Dim bAuto As Boolean

        Try
            mySQL = ""
            myRs = New ADODB.Recordset
            myOrdType = ""
            bAuto = False
            'SELECT ALL LINKED INTERNAL ORDERS
            mySQL = "SELECT SYSID FROM s3ORDERS WHERE LINKORDER=" & myMainOrd

            myRs.Open(mySQL, myMain.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While myRs.EOF <> True
                    'Get if Linked Order can change
                    myOrdTypeID = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & myRs("SYSID").Value.ToString(), myMain)
                    myOrdType = myOrdTypeID.ToString
                    bAuto = GetBool("bLINKAUTOCHANGE", "s3ORDERTYPELEVEL3", "SYSID=" & myOrdType, myMain)

                    If bAuto = True Then

                        ' The main order's status id from GetID is passed directly as the SET
                        ' value.
                        Call UpdateData("s3ORDERS", "ORDSTATUS", GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & myMainOrd, myMain), "SYSID=" & myRs("SYSID").Value.ToString(), myMain)

                        If Not bNullDate Then
                            Try
                                ' The main order's date is re-formatted with cnstDTBINFORMAT and
                                ' quoted. When that date is empty or not a date, CDate throws and
                                ' the Catch sets the linked order's date to NULL instead.
                                Call UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(GetText("sACTDATE", "s3ORDERINFO", "sORDERID=" & myMainOrd, myMain)), cnstDTBINFORMAT) & "'", "sORDERID=" & myRs("SYSID").Value.ToString(), myMain)
                            Catch myErr
                                Call UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & myRs("SYSID").Value.ToString(), myMain)
                            End Try

                            ' This only updates schedule-route rows the linked order already has;
                            ' it creates none.
                            Call UpdateData("s3ORDERSCHEDROUTES", "oSCHEDROUTEID", GetID("oSCHEDROUTEID", "s3ORDERSCHEDROUTES", "oORDERID=" & myMainOrd, myMain), "oORDERID=" & myRs("SYSID").Value.ToString(), myMain)

                        Else
                            Try
                                Call UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & myRs("SYSID").Value.ToString(), myMain)
                            Catch myErr
                            End Try
                            Try
                                ' Failures clearing the date or deleting routes are ignored, so
                                ' the loop moves on to the next linked order.
                                Call DeleteData("s3ORDERSCHEDROUTES", "oORDERID=" & myRs("SYSID").Value.ToString(), myMain)
                            Catch myErr
                            End Try
                        End If

                    End If

                    myRs.MoveNext()

                End While
            End If

            ' After this close the state is no longer open, so the Finally block closes the
            ' recordset only when an error skipped this line.
            myRs.Close()

        Catch myErr
            cMsgBoxOK("Ok", "Error Changing the Linked Internal Orders.", "Error", False, False)
        Finally
            If myRs IsNot Nothing AndAlso myRs.State = ObjectStateEnum.adStateOpen Then
                myRs.Close()
            End If
        End Try

    End Sub

    Public Sub setDateFormat(ByVal sysMain As frmBellerophon)
        Dim myCmd As System.Data.OleDb.OleDbCommand
        Dim DtyID As Integer
        Dim strDefault As String = Thread.CurrentThread.CurrentCulture.EnglishName
        If strDefault = "English (United States)" Then
            cnstDTBOUTFORMAT = "MM/dd/yyyy"
        Else
            cnstDTBOUTFORMAT = "dd/MM/yyyy"
        End If

        myCmd = New System.Data.OleDb.OleDbCommand("SELECT @@langid ", sysMain.myOleConnection)
        ' ExecuteScalar returns an Object, which is converted implicitly to the Integer language
        ' id.
        DtyID = myCmd.ExecuteScalar
        Select Case DtyID
            Case 0
                cnstDTBINFORMAT = "MM/dd/yyyy"
            Case Else
                cnstDTBINFORMAT = "dd/MM/yyyy"
        End Select


    End Sub


#Region "Temp Define Files For Compile"
    ''' <summary>
    ''' Sorts ListView items by the text of subitem col. Both texts are compared as numbers when
    ''' both are numeric; otherwise String.Compare is used. Example: "10" against "9" compares as
    ''' numbers, so 10 sorts after 9. "10" against "abc" compares as text. Descending order negates
    ''' the result. col must be a valid subitem index for every item compared.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private order As SortOrder
        ''' <summary>
        ''' With no arguments the first column is sorted ascending.
        ''' </summary>
        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub
        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = -1
            Dim xText As String = CType(x, ListViewItem).SubItems(col).Text
            Dim yText As String = CType(y, ListViewItem).SubItems(col).Text

            If Not (IsNumeric(xText) AndAlso IsNumeric(yText)) Then
                returnVal = String.Compare(xText, yText)
            Else
                returnVal = CDbl(xText).CompareTo(CDbl(yText))
            End If
            If order = SortOrder.Descending Then
                returnVal *= -1
            End If
            Return returnVal
        End Function
    End Class


    ''' <summary>
    ''' Types nested in the module follow. Their Friend fields can be reached only from within this
    ''' assembly, even though the types are Public.
    ''' </summary>
    Public Structure LiveDates
        Friend myDate As String
        Friend myID As Long
    End Structure
    Public Structure StaticValue
        Friend ID As Long
        Friend Name As String
        Friend Value As String
    End Structure
    Public Structure Parameter
        Friend sFrField As String
        Friend sActField As String
        Friend sTable As String
        Friend sOperation As String
        Friend sValue As String
        Friend sActValue As String
        Friend sType As String
    End Structure
    Public Structure NorthEast
        Public North As Integer
        Public East As Integer
    End Structure
    Public Structure GRIDREF
        Friend E As Long
        Friend N As Long
    End Structure

    Public Structure sButtonSecurity
        Public secMinLevel As Integer
        Public secButtonName As String
        Public secButtonForm As String
    End Structure


    Public Structure s3KBBTYPE
        Friend SYSID As Long
        Friend sKBBTYPECODE As String
        Friend sDESCRIPTION As String
    End Structure

    Public Structure s3STOCKMASTER
        Friend SYSID As Long
        Friend sKBBTYPE As Long
        Friend sSTRUCTURE As Long
        Friend sBOM As Long
        Friend sLEVELS As Long
        Friend sCOSTING As Long
        Friend sCOLOURS As Long
        Friend sSUPPLIER As Long
        Friend sLOCATION As Long
        Friend sROUTE As Long
        Friend sUSERADD As DateTime
        Friend sDATEADD As DateTime
        Friend sTIMEADD As DateTime
        Friend sAVAILABLE As Boolean
    End Structure

    Public Structure s3STOCKDESCRIPTION
        Friend sDESCRIPTION As String
        Friend sSHORTDESC As String
        Friend sSTOCKTYPE As Long
        Friend sOURCODE As String
        Friend sSUPREFS As Long
        Friend sSTOCKID As Long
        Friend SYSID As Long
    End Structure


    Public Structure s3STOCKTYPES
        Friend SYSID As Long
        Friend sTYPECODE As String
        Friend sTYPEDESC As String
    End Structure


    Public Structure s3STOCKCOSTING
        Friend SYSID As Long
        Friend sCOSTPRICE As Decimal
        Friend sLISTPRICE As Decimal
        Friend sSTOCKID As Long
        Friend sCOLOURID As Long
        Friend sDateOFCost As Decimal
        Friend sSupId As Long
    End Structure

    Public Structure s3STOCKLEVELS
        Friend sSTOCKID As Long
        Friend sCOLOURID As Long
        Friend sMAXLEVEL As Long
        Friend sMINLEVEL As Long
        Friend sALLOCATED As Long
        Friend sCURRENT As Long
        Friend SYSID As Long
        Friend sONORDER As Long
        Friend sLocation As Long
    End Structure

    Public Structure s3STOCKSUPPLIERS
        Friend SYSID As Long
        Friend sSUPPLIERID As Long
        Friend sSTOCKID As Long
        Friend sPREFFERED As Boolean
    End Structure

    Public Structure s3SUPPLIERREFS
        Friend SYSID As Long
        Friend sSUPPLIERID As Long
        Friend sSUPCODE1 As String
        Friend sSUPCODE2 As String
        Friend sSUPCODE3 As String
        Friend sLEADTIME As System.DateTime
        Friend sSTOCKDESCID As Long
    End Structure

    Public Structure s3SUPPLIERS
        Friend SYSID As Long
        Friend sCODE As String
        Friend sCOMPANTYNAME As String
        Friend sADDRESS1 As String
        Friend sADDRESS2 As String
        Friend sADDRESS3 As String
        Friend sADDRESS4 As String
        Friend sADDRESS5 As String
        Friend sPOSTCODE As String
        Friend sCOUNTRY As String

        Friend sPHONE As String
        Friend sFAX As String
        Friend sMOBILE As String

        Friend sCONTACTTILE As String
        Friend sCONTACTFORENAME As String
        Friend sCONTACTSURNAME As String
        Friend sCONTACTJOB As String


        Friend sCONTACT2FORENAME As String
        Friend sCONTACT2SURNAME As String
        Friend sCONTACT2TITLE As String
        Friend sCONTACT2JOB As String

        Friend sWEBSITE As String
        Friend sEMAIL As String

        Friend sTURNOVER As Decimal
        Friend sTURNOVERYTD As Decimal
        Friend sACCOUNTNUMBER As String

    End Structure

    Public Structure s3STOCKROUTING
        Friend sSTOCKID As Long
        Friend sSTAGE As Long
        Friend sTIME As System.DateTime
        Friend sCOST As Decimal
        Friend SYSID As Long
    End Structure
    Public Structure s3ROUTESTAGES
        Friend SYSID As Long
        Friend rROUTECODE As String
        Friend rROUTEDESCRIPTION As String
    End Structure

    Public Structure s3PRICEGROUPS
        Friend SYSID As Long
        Friend pPRICEGROUP As Long
        Friend pGROUPDESC As String
        Friend pGROUPPRICE As Decimal
    End Structure

    Public Structure s3MATERIALTYPE
        Friend SYSID As Long
        Friend sTYPE As String
        Friend sDESCRIPTION As String

    End Structure

    Public Structure s3STOCKSTRUCTURE
        Friend SYSID As Long
        Friend sSTOCKID As Long
        Friend sHEIGHT As Decimal
        Friend sWIDTH As Decimal
        Friend sDEPTH As Decimal
        Friend sEDGED As String
        Friend sGROVED As String
        Friend sMATERIALTYPE As Long
        Friend sHANDING As String


    End Structure

    Public Structure s3STOCKLOCATIONS
        Friend SYSID As Long
        Friend BASE As String
        Friend RACK As String
        Friend SHELF As String
        Friend BAY As String
        Friend STOCKID As Long
    End Structure

    Public Structure s3STOCKRANGE
        Friend SYSID As Long
        Friend sRANGEID As Long
        Friend sStOCKID As Long
    End Structure

    Public Structure s3RANGES
        Friend rRANGENAME As String
        Friend rRANGETYPE As String
        Friend rOURCODE As String
        Friend rSUPID As Long
        Friend rPRICEGROUP As Long
        Friend SYSID As Long
    End Structure

    Public Structure s3BILLOFMATERIALS
        Friend SYSID As Long
        Friend bRELATIONSHIP As String
        Friend bSTOCKID As Long
    End Structure

    Public Structure s3COLOURS
        Friend SYSID As Long
        Friend cNAME As String
        Friend cCODE As String
        Friend cDESCRIPTION As String
    End Structure

    Public Structure s3STOCKCOLOURS
        Friend SYSID As Long
        Friend sCOLOURID As Long
        Friend sSTOCKID As Long
    End Structure
    ''' <summary>
    ''' Holds one value of each table structure together with the stock codes. Because all of them
    ''' are structures, assigning a StockRecord copies every nested field rather than sharing them.
    ''' </summary>
    Public Structure StockRecord

        Public KBBTYPE As s3KBBTYPE
        Public PRICEGROUPS As s3PRICEGROUPS
        Public ROUTESTAGES As s3ROUTESTAGES
        Public STOCKROUTING As s3STOCKROUTING
        Public MATERIALTYPE As s3MATERIALTYPE
        Public STOCKTYPES As s3STOCKTYPES
        Public STOCKLOCATION As s3STOCKLOCATIONS
        Public COLOURS As s3COLOURS
        Public STOCKCOLOURS As s3STOCKCOLOURS
        Public STOCKSUPPLIERS As s3STOCKSUPPLIERS
        Public RANGES As s3RANGES
        Public STOCKRANGE As s3STOCKRANGE
        Public STOCKCOSTING As s3STOCKCOSTING
        Public STOCKLEVELS As s3STOCKLEVELS
        Public BILLOFMATERIALS As s3BILLOFMATERIALS
        Public STOCKSTRUCTURE As s3STOCKSTRUCTURE
        Public SUPPLIERREFS As s3SUPPLIERREFS
        Public SUPPLIERS As s3SUPPLIERS
        Public STOCKcode As String
        Public STOCKINTERNALCODE As Long

    End Structure
#End Region


End Module
