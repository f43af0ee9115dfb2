' Reads bill-of-materials, stock, order and accounting-period tables through the form's ADODB and
' OleDb connections, and draws stock labels onto a Graphics surface. GetMyPartsWithBOMID walks the
' bill of materials recursively and flattens it into a ListView of stock IDs, each paired with the
' SYSID of the BOM row it came from. The small lookup functions each run one query and fall back
' to 0 when nothing matches. generateLabel uses GetID to detect the machine label. generateLabel
' reads a label's layout rows from AGSTOCKLABEL and draws fixed captions, then data fields from a
' query built from that layout, then barcodes. It reuses one OleDb command for all of these, so
' each reader is closed before the next is opened.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.Data
Imports System.Drawing.Text
Imports System.Drawing.Imaging

Module s3GBCode
    ''' <summary>
    ''' Expands STOCKID into its parts, one ListView row per unit. Column bCHILD holds the stock ID
    ''' and SYSID holds the BOM row it hangs from. myID carries that SYSID down the recursion; 0 on
    ''' the first call means take it from the stock's own BOM row. Example: stock 500 has rows for
    ''' itself, for 501 (bQTY 2) and for 502 (bQTY null), and 501 and 502 have only their own rows.
    ''' Then 501 is expanded twice and 502 once, because a null bQTY counts as 1.
    ''' </summary>
    Public Function GetMyPartsWithBOMID(ByVal STOCKID As Long, ByRef myMain As frmBellerophon, ByVal myID As Long) As ListView
        'this function returns a list containg ALL the components and subcomponents
        Try
            ' Two columns, so callers read the stock ID as Text and the BOM SYSID as SubItems(1).
            Dim myList As New ListView
            myList.View = View.Details
            myList.Columns.Add("bCHILD", 100, HorizontalAlignment.Left)
            myList.Columns.Add("SYSID", 100, HorizontalAlignment.Left)
            Dim ChildID As Long
            Dim mySQL As String
            Dim myRS As ADODB.Recordset
            Dim qty As Integer
            Dim i As Integer
            Dim myLVItem As ListViewItem
            ' CondRecordCount counts the BOM rows for this stock. Under two means nothing beyond
            ' its own row, so it is handled as a single part rather than looped over.
            If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & STOCKID.ToString) < 2 Then
                ChildID = 0
                mySQL = "SELECT bCHILD,SYSID from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID.ToString
                myRS = New ADODB.Recordset
                myRS.ActiveConnection = myMain.myConnection
                myRS.Open(mySQL)
                ' With no BOM row at all, the stock is returned as its own single part, tagged
                ' with the incoming myID (0 if the caller passed 0).
                If myRS.EOF Then
                    myRS.Close()
                    myLVItem = New ListViewItem(STOCKID.ToString)
                    myLVItem.SubItems.Add(myID)
                    myList.Items.Add(myLVItem)
                    Return myList
                End If
                ' With a single row this is normally the stock's own row, so ChildID usually
                ' equals STOCKID.
                ChildID = FixNullInt(myRS.Fields("bCHILD").Value)
                ' Only a call that arrived with myID 0 fills it here; recursive calls keep the
                ' SYSID of the parent row that led to them.
                If myID = 0 Then myID = FixNullInt(myRS.Fields("SYSID").Value)
                myRS.Close()
                ' If ChildID has no parts of its own, it is listed GetBOMQty times; otherwise its
                ' rows are expanded the same way as in the branch below.
                If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & ChildID.ToString) < 2 Then
                    qty = GetBOMQty(ChildID.ToString, STOCKID.ToString, myMain)
                    ' A quantity of 0 or less adds no rows.
                    For i = 1 To qty
                        myLVItem = New ListViewItem(ChildID)
                        myLVItem.SubItems.Add(myID)
                        myList.Items.Add(myLVItem)
                    Next
                Else
                    ' myRS was closed above, so it is reconnected and reopened on the child's
                    ' rows.
                    mySQL = "SELECT * from s3BILLOFMATERIALS where bSTOCKID=" & ChildID.ToString
                    myRS.ActiveConnection = myMain.myConnection
                    myRS.Open(mySQL)
                    Do While Not myRS.EOF
                        ' A NULL bQTY counts as one unit, and each unit triggers a full recursive
                        ' expansion of that row's child.
                        qty = CInt(If(IsDBNull(myRS.Fields("bQTY").Value), 1, myRS.Fields("bQTY").Value))
                        ' The child's own row (bCHILD = ChildID, which Stock Records writes for every code) is no part of it.
                        If myRS.Fields("bCHILD").Value = ChildID Then qty = 0
                        Dim myList2 As ListView
                        For i = 1 To qty
                            Dim m As Integer
                            ' The row's own SYSID becomes myID for everything found beneath it.
                            myList2 = GetMyPartsWithBOMID(myRS.Fields("bCHILD").Value, myMain, myRS.Fields("SYSID").Value)
                            For m = 0 To myList2.Items.Count - 1
                                ' Clone is needed because a ListViewItem already owned by myList2
                                ' cannot be added to another ListView.
                                Dim myItm As ListViewItem = myList2.Items(m).Clone
                                myList.Items.Add(myItm)
                            Next
                        Next
                        myRS.MoveNext()
                    Loop
                    myRS.Close()
                End If
            Else
                ' Two or more BOM rows: each row other than the stock's own is expanded bQTY
                ' times, and the results are appended in recordset order.
                Dim myList2 As ListView
                Dim mySQL2 As String
                Dim myRS2 As ADODB.Recordset
                mySQL2 = "SELECT * from s3BILLOFMATERIALS where bSTOCKID=" & STOCKID.ToString
                myRS2 = New ADODB.Recordset
                myRS2.ActiveConnection = myMain.myConnection
                myRS2.Open(mySQL2)
                Do While Not myRS2.EOF
                    qty = CInt(If(IsDBNull(myRS2.Fields("bQTY").Value), 1, myRS2.Fields("bQTY").Value))
                    ' The unit's own row (bCHILD = STOCKID, which Stock Records writes for every code) is no part of it.
                    If myRS2.Fields("bCHILD").Value = STOCKID Then qty = 0
                    For i = 1 To qty
                        Dim m As Integer
                        ' The child's whole expansion is appended once per unit, so bQTY 3 appends
                        ' the same list three times.
                        myList2 = GetMyPartsWithBOMID(myRS2.Fields("bCHILD").Value, myMain, myRS2.Fields("SYSID").Value)
                        For m = 0 To myList2.Items.Count - 1
                            Dim myItm As ListViewItem = myList2.Items(m).Clone
                            myList.Items.Add(myItm)
                        Next
                    Next
                    myRS2.MoveNext()
                Loop
                myRS2.Close()
            End If
            Return myList
        Catch ex As Exception
            ' Rethrows unchanged, keeping the original stack trace for the caller.
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Returns the stock's sMADEIN value as a Boolean. Option Strict Off lets the scalar convert
    ''' implicitly, and a missing stock row yields Nothing, which converts to False.
    ''' </summary>
    Public Function DoWeMakeIT(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As Boolean
        Dim MakeIT As Boolean = False
        Dim mySQL As String
        mySQL = "SELECT sMADEIN from s3STOCKDESCRIPTION where sSTOCKID=" & STOCKID.ToString
        Dim myCMD As New System.Data.OleDb.OleDbCommand
        myCMD.Connection = myMain.myOleConnection
        myCMD.CommandText = mySQL
        MakeIT = myCMD.ExecuteScalar
        Return MakeIT
    End Function

    ''' <summary>
    ''' Finds the accounting period that contains today's date, with start and end both inclusive.
    ''' Rows are scanned in recordset order and a later match overwrites an earlier one. Rows
    ''' without a start date are skipped, and 0 means no period matched.
    ''' </summary>
    Public Function GetPeriodNo(ByRef myMain As frmBellerophon) As Short
        Dim myRS As New ADODB.Recordset
        Dim i As Integer
        Dim pdate As Date
        pdate = Now.Date
        Dim periodno As Short = 0
        Dim mySQL As String = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor is used so that RecordCount returns the real row count the loop relies
        ' on.
        myRS.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            If myRS.RecordCount > 0 Then
                For i = 1 To myRS.RecordCount
                    If myRS.Fields.Item("pPERIODSTART").Value IsNot DBNull.Value Then
                        If pdate >= myRS.Fields.Item("pPERIODSTART").Value And pdate <= myRS.Fields.Item("pPERIODEND").Value Then
                            periodno = CShort(myRS.Fields.Item("pPERIODNO").Value)
                        End If
                    End If
                    myRS.MoveNext()
                Next
            End If
        Finally
            myRS.Close()

        End Try

        Return periodno
    End Function

    ''' <summary>
    ''' Totals the quantities of an order's detail lines whose stock type has sTYPECODE 1. The WHERE
    ''' on s3STOCKTYPES drops lines with no stock type despite the outer joins. GROUP BY gives at
    ''' most one row, so an order with no matching line returns 0.
    ''' </summary>
    Public Function GetUnitCount(ByRef myMain As frmBellerophon, ByVal myOrderNo As Long) As Integer
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim cCount As Integer = 0
        mySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, SUM(s3ORDERDETAIL.sQTY) AS QTY FROM s3STOCKDESCRIPTION LEFT OUTER JOIN" & _
                " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN" & _
                " s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM RIGHT OUTER JOIN" & _
                " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID WHERE (s3STOCKTYPES.sTYPECODE = 1)" & _
                " AND (s3ORDERS.SYSID = " & myOrderNo.ToString & ") GROUP BY s3ORDERS.SYSID"
        myRS.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            cCount = CInt(myRS.Fields.Item("QTY").Value)
        End If
        myRS.Close()
        Return cCount
    End Function
    ''' <summary>
    ''' Totals the quantities on an order's lines whose stock type has bINCINCAPACITY set. Without
    ''' GROUP BY the SUM returns exactly one row, and ISNULL turns an empty match into 0.
    ''' </summary>
    Public Function GetCapCountForOrder(ByRef myMain As frmBellerophon, ByVal myOrderNo As String) As Integer
        Dim mySQL As String = ""
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim ret As Integer
        mySQL = "SELECT ISNULL(SUM(s3ORDERDETAIL.sQTY),0) AS QTY FROM s3STOCKDESCRIPTION LEFT OUTER JOIN" & _
                " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN" & _
                " s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM RIGHT OUTER JOIN" & _
                " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID WHERE (s3STOCKTYPES.bINCINCAPACITY = 'True')" & _
                " AND (s3ORDERS.SYSID = ?)"
        cmd.CommandText = mySQL
        ' OleDb binds parameters by position to the ? placeholder; the name @ORDERNO is not used
        ' for matching.
        cmd.Parameters.AddWithValue("@ORDERNO", myOrderNo)
        cmd.Connection = myMain.myOleConnection
        ret = cmd.ExecuteScalar
        Return ret
    End Function
    ''' <summary>
    ''' Returns the first value of myField from myTable matching myWhere, or 0 when no row matches.
    ''' The three fragments are pasted verbatim into the SQL, so callers supply valid column and
    ''' table names and quote literals themselves, as generateLabel does with sLabelName = 'Machine
    ''' Label'. Without ORDER BY, the database decides which row TOP 1 takes.
    ''' </summary>
    Public Function GetID(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Long
        Dim ID As Long = 0
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRS.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            ID = FixNullInt(myRS.Fields.Item(myField).Value)
        End If
        myRS.Close()
        Return ID
    End Function
    ''' <summary>
    ''' Returns the largest myField among matching rows. With no match MAX gives NULL, which is
    ''' passed through FixNullInt. The fragments are inserted verbatim, as in GetID.
    ''' </summary>
    Public Function GetMaxVal(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Long
        Dim ID As Long = 0
        Dim mySQL As String = ""
        Dim cmd As New System.Data.OleDb.OleDbCommand
        mySQL = "SELECT MAX (" & myField & ") FROM " & myTable & " WHERE " & myWhere
        cmd.CommandText = mySQL
        cmd.Connection = myMain.myOleConnection
        ID = FixNullInt(cmd.ExecuteScalar())
        Return ID
    End Function
    ''' <summary>
    ''' Same lookup as GetID but keeps a fractional value via FixNullDbl, returning 0.0 when no row
    ''' matches.
    ''' </summary>
    Public Function GetDouble(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Double
        Dim ID As Double = 0.0
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRS.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            ID = FixNullDbl(myRS.Fields.Item(myField).Value)
        End If
        myRS.Close()
        Return ID
    End Function
    ''' <summary>
    ''' Draws one label layout onto grfx in three passes. First, fixed captions are drawn while the
    ''' layout is read. Second, data fields come from a query built from the layout and filtered by
    ''' getParameterVals(dtParams). Third, barcodes come from getBarCode. labelID selects the
    ''' AGSTOCKLABEL layout rows, which supply every position, size and font.
    ''' </summary>
    Public Sub generateLabel(ByVal grfx As Graphics, ByRef labelID As Integer, ByRef myDAD As frmBellerophon, ByRef dtParams As DataTable)
        'this sub runs the code to generate the labels
        Dim i As Integer
        Dim j As Integer
        ' Layout table with one row per data field. Columns: 0 table, 1 field name, 2 width, 3
        ' height, 4 Y, 5 X, 6 label flag, 7 barcode flag, 8 barcode formula, 9 text size, 10 font
        ' name, 11 FontStyle as a number.
        Dim labelArr(1, 11) As String
        Dim CheckBoldQuery As String = "SELECT COUNT(SFIELDNAME) FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND BLABEL <> 'TRUE' AND SYSLABELTABLES = " & labelID
        Dim myCMD As New OleDbCommand(CheckBoldQuery, myDAD.myOleConnection)
        ' nFields counts data fields, excluding static captions and barcodes, so labelArr can hold
        ' one row per field. ReDim with upper bound nFields gives nFields+1 rows.
        Dim nFields As Integer = FixNullInt(myCMD.ExecuteScalar())
        If nFields > 0 Then ReDim labelArr(nFields, 11)
        Dim labelName As String = GetText("sLABELNAME", "AGLABELTABLES", "SYSLABELTABLES = " & labelID, myDAD)
        ' This query returns static captions (bLabel true) as well as data fields, but only data
        ' fields take a slot in labelArr, through k.
        CheckBoldQuery = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND SYSLABELTABLES = " & labelID
        myCMD.CommandText = CheckBoldQuery
        Dim myDR As OleDbDataReader = myCMD.ExecuteReader
        ' Placeholder font: each redraw disposes the current font before creating the next, and
        ' the last one is disposed at the end.
        Dim myFont As Font = New Font("Tahoma", 15.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Dim mySQL As String = ""
        Dim fieldlistTAB As String = ""
        Dim fieldlistStructure As String = ""

        Dim fieldlistAGSTOCKSUBTYPES As String = ""

        Dim myStyle As FontStyle = FontStyle.Regular
        Dim myBOld As Boolean
        Dim myItalic As Boolean
        Dim myUnderline As Boolean
        Dim k As Integer = 0
        Try
        Do While myDR.Read
            ' The style is rebuilt for each row from bBold, bIT and bUL. FontStyle is a flag set
            ' (Regular 0, Bold 1, Italic 2, Underline 4), so bold plus underline gives 5, which is
            ' stored in column 11 as the text "5".
            myStyle = FontStyle.Regular
            myBOld = FixNullBool(myDR.Item("bBold"))
            myItalic = FixNullBool(myDR.Item("bIT"))
            myUnderline = FixNullBool(myDR.Item("bUL"))

            'define font style
            If myBOld = True Then
                myStyle = FontStyle.Bold
            End If
            If myItalic = True Then
                If myStyle <> 0 Then
                    myStyle = myStyle Or FontStyle.Italic
                Else
                    myStyle = FontStyle.Italic
                End If
            End If

            If myUnderline Then
                If myStyle <> 0 Then
                    myStyle = myStyle Or FontStyle.Underline
                Else
                    myStyle = FontStyle.Underline
                End If
            End If

            'get the field list
            If Not FixNullBool(myDR.Item("bLabel")) Then
                'locates if the label is a MACHINE LABEL
                'and if there is any field from the ROUTE STAGES to print
                If labelID = GetID("sysLabelTables", "AGLABELTABLES", "sLabelName = 'Machine Label'", myDAD) Then
                    ' For the Machine Label, route-stage fields go to fieldlistTAB and sub-type or
                    ' structure fields to fieldlistAGSTOCKSUBTYPES; only fieldlistStructure is
                    ' turned into the data query below. The GetID check above runs once per
                    ' data-field row through the ADODB connection, not the OleDb one holding the
                    ' open reader.
                    If myDR.Item("sTabName").ToString.ToUpper = "S3ROUTESTAGES" Then
                        fieldlistTAB = fieldlistTAB & myDR.Item("sTabName") & "." & myDR.Item("sFieldName") & ","
                        'lets see if there is any lable from the stock table so but don't add them to the label
                    ElseIf myDR.Item("sTabName").ToString.ToUpper = "AGSTOCKSUBTYPES" Or _
                            myDR.Item("sTabName").ToString.ToUpper = "AGSTOCKSTRUCTURE" Or _
                            myDR.Item("sTabName").ToString.ToUpper = "AGSTOCKWORKSUBSTYPE" Then
                        fieldlistAGSTOCKSUBTYPES = fieldlistAGSTOCKSUBTYPES & myDR.Item("sTabName") & "." & myDR.Item("sFieldName") & ","
                    Else
                        'GET OTHER FIELD NAMES HERE!!!!!!!
                        fieldlistStructure = fieldlistStructure & myDR.Item("sTabName") & "." & myDR.Item("sFieldName") & ","
                    End If
                Else
                    'GET OTHER FIELD NAMES HERE!!!!!!!
                    fieldlistStructure = fieldlistStructure & myDR.Item("sTabName") & "." & myDR.Item("sFieldName") & ","
                End If
                ' Stores the layout for this data field. The drawing loop later finds it by field
                ' name in column 1, so the first row with a given field name wins.
                labelArr(k, 0) = CStr(myDR.Item("sTabName"))
                labelArr(k, 1) = CStr(myDR.Item("sFieldName"))
                labelArr(k, 2) = CStr(myDR.Item("iWidth"))
                labelArr(k, 3) = CStr(myDR.Item("iHeight"))
                labelArr(k, 4) = CStr(myDR.Item("iYPos"))
                labelArr(k, 5) = CStr(myDR.Item("iXPos"))
                labelArr(k, 6) = CStr(myDR.Item("bLabel"))
                labelArr(k, 7) = CStr(myDR.Item("bBarCode"))
                labelArr(k, 8) = CStr(myDR.Item("sBCFormulaID"))
                labelArr(k, 9) = CStr(myDR.Item("iTextSize"))
                labelArr(k, 10) = CStr(myDR.Item("sFont"))
                labelArr(k, 11) = CStr(CInt(myStyle))
                k += 1
            Else
                ' Static caption: the text stored in sTabName is drawn at once at iXPos/iYPos in
                ' the row's own font and style, and never enters the data query.
                myFont.Dispose()
                myFont = New Font(myDR.Item("sFont").ToString, CType(myDR.Item("iTextSize"), Single), myStyle, GraphicsUnit.Point, CType(0, Byte))
                grfx.DrawString(myDR.Item("sTabName").ToString, myFont, Brushes.Black, CInt(myDR.Item("iXPos")), CInt(myDR.Item("iYPos")))
            End If

        Loop
        Finally
            ' The reader must be closed before myCMD runs another query on the same connection, so
            ' this happens even if a row fails.
            myDR.Close()
        End Try
        If fieldlistStructure <> "" Then
            ' Drops the trailing comma, so "a.x,b.y," becomes "a.x,b.y".
            fieldlistStructure = fieldlistStructure.Substring(0, fieldlistStructure.Length() - 1)
            mySQL = "SELECT " & fieldlistStructure
            ' The FROM clause is chosen by an exact match of the label name from AGLABELTABLES
            ' against four layouts. Each join set has to cover every table that the layout's
            ' fields name.
            If labelName = "Colours Label" Then
                mySQL = mySQL & " FROM         s3STOCKDESCRIPTION INNER JOIN"
                mySQL = mySQL & " s3STOCKLEVELS ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKLEVELS.sSTOCKID INNER JOIN"
                mySQL = mySQL & " s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID INNER JOIN"
                mySQL = mySQL & " s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSTRUCTURE ON s3STOCKCOLOURS.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND "
                mySQL = mySQL & " s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
                mySQL = mySQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID"
            ElseIf labelName = "Ranges Label" Then
                mySQL = mySQL & " FROM         s3SUPPLIERS RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKRANGECOSTING LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
                mySQL = mySQL & " s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID"
            ElseIf labelName = "Machine Label" Then
                mySQL = mySQL & " FROM         s3STOCKSTRUCTURE INNER JOIN"
                mySQL = mySQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID INNER JOIN"
                mySQL = mySQL & " s3ORDERHANDING ON s3STOCKSTRUCTURE.sHANDING = s3ORDERHANDING.SYSID INNER JOIN"
                mySQL = mySQL & " s3STOCKLEVELS INNER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION ON s3STOCKLEVELS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                mySQL = mySQL & " s3COLOURS INNER JOIN"
                mySQL = mySQL & " s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR INNER JOIN"
                mySQL = mySQL & " s3STOCKCOLOURS ON s3SAWLIST.COLOUR = s3STOCKCOLOURS.sCOLOURID ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID ON "
                mySQL = mySQL & " s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID"

                'below is a hyper mechanism for Audit ID 1359. If there are any changes in Audit ID 1359 please review the flow of the label
            ElseIf labelName = "Fact Orders Ind Label" Then
                mySQL = mySQL & " FROM         s3RANGES RIGHT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDETAIL INNER JOIN"
                mySQL = mySQL & " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN"
                mySQL = mySQL & " s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN"
                mySQL = mySQL & " s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID INNER JOIN"
                mySQL = mySQL & " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
                mySQL = mySQL & " s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID ON s3RANGES.SYSID = s3ORDERDETAIL.sRANGE LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKTYPES RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                mySQL = mySQL & " s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID"
            End If

            ' getParameterVals turns dtParams into the WHERE condition; the same parameter table
            ' is also handed to getBarCode for the barcodes.
            mySQL = mySQL & " WHERE " & getParameterVals(dtParams)
            myCMD.CommandText = mySQL
            myDR = myCMD.ExecuteReader
            Dim qYpos As Integer
            Dim qXpos As Integer
            Dim gg As System.Windows.Forms.Label

            Do While myDR.Read
                ' For each result row, every column is drawn at the position of the layout entry
                ' whose field name matches the column name. The reader reports the bare field
                ' name, without the table prefix used in the SELECT.
                For i = 0 To myDR.FieldCount - 1
                    gg = New System.Windows.Forms.Label
                    Dim sizeText As Integer = 0
                    Dim fontName As String = "Tahoma"
                    Dim fieldStyle As FontStyle = FontStyle.Regular
                    gg.BackColor = Color.Transparent
                    gg.Text = FixNull(myDR.Item(i))
                    For j = 0 To labelArr.GetUpperBound(0)
                        If labelArr(j, 1) = myDR.GetName(i) Then
                            qXpos = labelArr(j, 5)
                            qYpos = labelArr(j, 4)
                            sizeText = labelArr(j, 9)
                            If labelArr(j, 10) <> "" Then fontName = labelArr(j, 10)
                            fieldStyle = CType(CInt(labelArr(j, 11)), FontStyle)
                            Exit For
                        End If
                    Next
                    ' A missing text size, or a column with no matching layout entry, falls back
                    ' to 10 points; the font falls back to Tahoma when the layout names none.
                    If sizeText = 0 Then
                        sizeText = 10
                    End If
                    myFont.Dispose()
                    myFont = New Font(fontName, sizeText, fieldStyle, GraphicsUnit.Point, CType(0, Byte), False)
                    grfx.DrawString(gg.Text, myFont, Brushes.Black, qXpos, qYpos)
                Next i

            Loop
            myDR.Close()
        End If
        'generate the barcode
        mySQL = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE = 'TRUE' AND SYSLABELTABLES = " & labelID
        myCMD.CommandText = mySQL
        myDR = myCMD.ExecuteReader
        Dim bmpBarCode As Metafile
        ' Barcode rows are drawn last. Each is a metafile built by getBarCode from the row's
        ' formula ID and dtParams, and it is disposed right after drawing.
        While myDR.Read()
            bmpBarCode = getBarCode(CInt(myDR.Item("sBCFormulaID")), myDAD, dtParams)
            grfx.DrawImage(bmpBarCode, CInt(myDR.Item("iXPos")), CInt(myDR.Item("iYPos")))
            bmpBarCode.Dispose()
        End While
        myDR.Close()
        ' Releases the last font created by either drawing loop.
        myFont.Dispose()
    End Sub

End Module
