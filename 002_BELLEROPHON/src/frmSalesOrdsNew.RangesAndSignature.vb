' Supports the sales order form with small record structures, a signature format, range query
' building and signature display. SignatureData turns a signature (canvas width, height and
' strokes of points) into a tagged byte stream and back. showRanges builds the SQL for the ranges
' the current customer, customer type, default range, typed item and name filter allow; for stock
' lookups it returns only the WHERE condition. checkOrderRanges tests whether an order already
' holds lines from another range category. GetSignature loads an order's signature into
' _signature, and the picture box's Paint event draws it scaled to the box; chViewSig reloads it
' each time it is checked.
#Region "Imports"
Imports System.data.OleDb
Imports DevExpress.XtraEditors
#End Region
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Controls"
#End Region

#Region "Vars"

#Region "Structures"

    Private Structure STRUCTCALLOFFITEMS
        Friend ID As Long
        Friend QTY As Integer
        Friend ORDNO As Long
    End Structure
#End Region

#Region "Structures"
    Private Structure COLLECTIONSETITEMS
        Friend QTY As Integer
        Friend STOCKID As Long
        Friend DELDATE As String
        Friend ROUTEID As Long
        Friend ORDDETID As Long
    End Structure
#End Region

#Region "Structures"
    ''' <summary>
    ''' bERROR flags a failure and ERRORDESC carries its text, so one value can report both.
    ''' </summary>
    Private Structure ORDERERROR
        Friend bERROR As Boolean
        Friend ERRORDESC As String
    End Structure
#End Region

#Region "Structures"
    Private Structure PLANITITEMS
        Friend STOCKID As Long
        Friend RANGEID As Long
        Friend CARCID As Long
        Friend STOCKTYPE As Int16
    End Structure
#End Region

#Region "Signature Data"
    ''' <summary>
    ''' Stream layout read and written here: the tag as a 32-bit count plus that many ASCII bytes,
    ''' then width, height, the stroke count, and for each stroke its point count followed by X,Y
    ''' pairs, every number going through the Network helpers.
    ''' </summary>
    Public Class SignatureData
        ''' <summary>
        ''' Written first by GetBytes and checked by IsValidStream, so only streams starting with
        ''' this tag are parsed.
        ''' </summary>
        Public Const SignatureId As String = "signature"
        Private _width, _height As Integer
        ''' <summary>
        ''' Each element is a Point() stroke; the ArrayList is untyped, so readers cast on the way
        ''' out.
        ''' </summary>
        Private _lines As ArrayList

        Public ReadOnly Property Lines() As ArrayList
            Get
                Return _lines
            End Get
        End Property

        Public ReadOnly Property Width() As Integer
            Get
                Return _width
            End Get
        End Property

        Public ReadOnly Property Height() As Integer
            Get
                Return _height
            End Get
        End Property

        ''' <summary>
        ''' One offset variable is passed through every read so fields come out in the order
        ''' GetBytes wrote them, starting after the tag that IsValidStream consumes. Example: one
        ''' stroke of two points is read after the tag as width, height, 1, 2, x1, y1, x2, y2.
        ''' </summary>
        Public Sub New(ByVal bits As Byte())
            Dim offset As Integer = 0
            If Not IsValidStream(bits, offset) Then Throw New Exception("Invalid data stream.")
            _width = Network.GetInt32(bits, offset)
            _height = Network.GetInt32(bits, offset)
            Dim lineCount As Integer = Network.GetInt32(bits, offset)
            _lines = New ArrayList(lineCount)
            For lineIndex As Integer = 0 To lineCount - 1
                Dim pointCount As Integer = Network.GetInt32(bits, offset)
                ' Sized pointCount elements; a count of 0 gives an empty array, which
                ' DrawSignature skips because it needs more than one point.
                Dim points As Point() = New Point(pointCount - 1) {}
                For pointIndex As Integer = 0 To pointCount - 1
                    points(pointIndex).X = Network.GetInt32(bits, offset)
                    points(pointIndex).Y = Network.GetInt32(bits, offset)
                Next pointIndex
                _lines.Add(points)
            Next lineIndex
        End Sub

        ''' <summary>
        ''' Shared mirror of the constructor: whatever it writes must be readable by New, so a
        ''' layout change must be made in both.
        ''' </summary>
        Public Shared Function GetBytes(ByVal width As Integer, ByVal height As Integer, ByVal lines As ArrayList) As Byte()
            Dim stream As New IO.MemoryStream

            ' IsValidStream expects this tag as a 32-bit length followed by its ASCII bytes, so
            ' WriteString's output has to take that shape.
            Network.WriteString(stream, SignatureId)

            Network.WriteInt32(stream, width)
            Network.WriteInt32(stream, height)
            ' 4 bytes for the length of the lines array.
            Network.WriteInt32(stream, lines.Count)
            ' Casting each element to Point() means any other kind of entry in lines throws an
            ' invalid cast here.
            For Each points As Point() In lines
                ' 4 bytes for the length of the points array.
                Network.WriteInt32(stream, points.Length)
                For Each point As Point In points
                    Network.WriteInt32(stream, point.X)
                    Network.WriteInt32(stream, point.Y)
                Next point
            Next points

            ' ToArray returns everything written, whatever the stream position.
            Return stream.ToArray
        End Function

        ''' <summary>
        ''' Reads the length first and compares bytes only when it equals the tag length; any other
        ''' length returns False at once, and the constructor then throws.
        ''' </summary>
        Private Function IsValidStream(ByVal bits As Byte(), ByRef bitsIndex As Integer) As Boolean
            Dim ret As Boolean = False
            Dim count As Integer = Network.GetInt32(bits, bitsIndex)
            If count = SignatureId.Length Then
                Dim bytes As Byte() = Network.GetBytes(bits, bitsIndex, count)
                If System.Text.Encoding.ASCII.GetString(bytes, 0, count) = SignatureId Then
                    ret = True
                End If
            End If
            Return ret
        End Function
    End Class
#End Region
#End Region

#Region "New"
#End Region

#Region "showRanges"

    ''' <summary>
    ''' Returns a full "SELECT RRANGENAME,SYSID" query, or with bStockLookup only the SYSID IN
    ''' condition (possibly empty). When there is no default-range category and bDefault is False,
    ''' it shows a message and returns Nothing.
    ''' </summary>
    Private Function showRanges(Optional ByVal bDefault As Boolean = False, Optional ByVal bStockLookup As Boolean = False, Optional ByVal bPopup As Boolean = False) As String

        Dim CUSTID As Integer, CUSTTYPE As Integer
        Dim ORDID As Integer, CATID As Integer
        Dim ORDTYPE As Integer

        ' CInt throws when the label text is not numeric.
        CUSTID = CInt(lblCUSTID.Text)
        ORDTYPE = CInt(iCustTypeID)

        Dim ITEMID As Integer, RANGECATID As Integer
        ' Doubling quotes keeps the typed item code inside its SQL string literal.
        ITEMID = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & txtItem.Text.Replace("'", "''") & "'")

        Dim sFreeStockIDs As String = ""
        Dim sRangeNameFilter As String = ""
        ' bPopup wins over bDefault; both clear ITEMID so the typed item does not restrict ranges,
        ' and each reads its own name filter box.
        If bPopup = True Then
            ITEMID = 0
            sRangeNameFilter = tbRangeCopy.Text
        ElseIf bDefault = True Then
            ITEMID = 0
            sRangeNameFilter = txtDefRange.Text
        Else
            sRangeNameFilter = txtItemRange.Text
        End If

        If bStockLookup = True Then
            sRangeNameFilter = ""
        End If

        ORDID = 0
        ' ORDID here holds the SYSID of the default range named in txtDefRange, and its category
        ' (RANGECATID) drives the filters below.
        If txtDefRange.Text <> "" And bPopup = False Then
            ORDID = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & txtDefRange.Text.Replace("'", "''") & "'")
        End If

        ' With ORDID 0 this looks up SYSID=0, and a result of 0 is treated as no category.
        RANGECATID = GetID("RCATTYPE", "S3RANGES", "SYSID=" & ORDID)
        ' had to bundle in Favourites and Default Ranges in here to cope with not required bits
        Dim NOTREQ As Integer = GetID("RCATTYPE", "S3RANGES", "RRANGENAME='NOT REQUIRED'")
        ' sOR2 filters the directly joined s3RANGES and sOR the alias s3RANGES_1 joined by
        ' category; both open here and close when joined with OR.
        Dim sOR As String = "("
        Dim sOR2 As String = "("
        Dim COND3 As String = ""

        Dim ConditionSQL As String = ""
        Dim defrangeid As Long = 0
        Dim bOR As Boolean = False
        Dim bTF As Boolean = False

        Dim sSQL As String
        ' Full outer joins let a range appear because agRANGECUSTTYPES names it directly
        ' (iRANGEID) or names its category (iRANGECATID); isNull turns the missing side into 0.
        sSQL = "SELECT isNull(s3RANGES.SYSID,0) AS [DirRangeID],  isNull(s3RANGES_1.SYSID,0) AS [CatRangeID],"
        sSQL &= " s3RANGES.rRANGENAME AS [DirRangeName], s3RANGES_1.rRANGENAME AS [CatRangeName] "
        sSQL &= " FROM         agRANGECUSTTYPES FULL OUTER JOIN"
        sSQL &= " s3RANGES AS s3RANGES_1 ON agRANGECUSTTYPES.iRANGECATID = s3RANGES_1.rCATTYPE FULL OUTER JOIN"
        sSQL &= " s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID"
        Dim sCommand As String = ""

        '' Customer Fav and BB Format
        If bPopup = True Then
            ' When copying an order, ORDID, RANGECATID, CUSTID and ORDTYPE are replaced with those
            ' of the order being copied, so the ranges follow that order's customer.
            If tbCopyOrder.Text <> "" Then
                ORDID = GetID("SDEFRANGE", "S3ORDERINFO", "SORDERID = " & CLng(Val(tbCopyOrder.Text)))
                RANGECATID = GetID("RCATTYPE", "S3RANGES", "SYSID=" & ORDID)
                CUSTID = GetID("CUSTID", "S3ORDERS", "SYSID=" & CLng(Val(tbCopyOrder.Text)))
                ORDTYPE = GetID("TYPE", "S3CUSTOMER", "SYSID=" & CUSTID)
            End If
        End If

        If RANGECATID <> 0 Or bDefault = True Then

            ' bTF records that some restriction applies; if it stays False, all available ranges
            ' are returned.
            If bDefault <> True Then
                bTF = True
            End If
            If RANGECATID <> 0 Then
                sOR2 &= " (s3RANGES.RCATTYPE = " & RANGECATID & ")"
                sOR &= " (s3RANGES_1.RCATTYPE = " & RANGECATID & ")"
                bOR = True
                bTF = True
            End If

            ' bOR is set only when a category clause was added, so the following clauses join with
            ' AND without a leading one.
            If bOR = True Then
                sOR2 &= " AND "
                sOR &= " AND "
            End If

            sOR2 &= " s3RANGES.rAVAILABLE='True' AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "
            sOR &= " s3RANGES_1.rAVAILABLE='True' AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "

            ' Rows for the customer take precedence; rows for the customer type are tried only
            ' when the customer has none. Both RANGECATID branches append the same text.
            Dim iQ As Integer = CInt(GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" & CUSTID))
            If iQ <> 0 Then
                bOR = True
                If RANGECATID = 0 Then
                    ' A row counts as current when today lies between its publish and expiry dates
                    ' or both are null; a row with only one date null matches neither case.
                    sOR2 &= " AND (ICUSTID = " & CUSTID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    sOR &= " AND (ICUSTID = " & CUSTID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    bTF = True
                Else
                    sOR2 &= " AND (ICUSTID = " & CUSTID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    sOR &= " AND (ICUSTID = " & CUSTID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    bTF = True
                End If
            Else
                iQ = CInt(GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" & ORDTYPE.ToString)) ' Changed to accomodate the fact we can test for a cattype using -1 which catches Existing or Prospective.
                If iQ <> 0 Then
                    bOR = True
                    If RANGECATID = 0 Then
                        bTF = True
                        sOR2 &= " AND (iCUSTTYPE = " & ORDTYPE & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                        sOR &= " AND (iCUSTTYPE = " & ORDTYPE & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    Else
                        bTF = True
                        sOR2 &= " AND (iCUSTTYPE = " & ORDTYPE & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                        sOR &= " AND (iCUSTTYPE = " & ORDTYPE & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    End If
                End If
            End If

            ' Contains-match on the range name, passed through CheckString.
            If sRangeNameFilter <> "" Then
                sOR2 &= " AND s3RANGES.rRANGENAME LIKE '%" & CheckString(sRangeNameFilter) & "%'"
                sOR &= " AND s3RANGES_1.rRANGENAME LIKE '%" & CheckString(sRangeNameFilter) & "%' "
                bTF = True
            End If

            ' Keeps only ranges that have a costing row for the typed stock item.
            If ITEMID <> 0 Then
                sOR2 &= " AND S3RANGES.SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & ITEMID & ")"
                sOR &= " AND s3RANGES_1.SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & ITEMID & ")"
                bTF = True
            End If

            ' Example: RANGECATID 5, no customer rows, no filter or item gives WHERE (
            ' (s3RANGES.RCATTYPE = 5) AND availability...) OR ( (s3RANGES_1.RCATTYPE = 5) AND
            ' availability...).
            sCommand = sSQL + " WHERE " & sOR2 & ") OR " & sOR & ")"

            Dim oRange As New OleDbCommand(sCommand, myDad.myOleConnection)
            Dim oRangeReader As OleDbDataReader = oRange.ExecuteReader
            ' Non-zero IDs from both columns collect as a comma list with a trailing comma; a
            ' repeated ID is harmless inside IN.
            Do While oRangeReader.Read
                If oRangeReader("DirRangeID") <> 0 Then
                    ConditionSQL &= oRangeReader("DirRangeID") & ","
                End If
                If oRangeReader("CatRangeID") <> 0 Then
                    ConditionSQL &= oRangeReader("CatRangeID") & ","
                End If
            Loop
            ' Closed before oRange is given new command text and run again below.
            oRangeReader.Close()


            Dim bRangeOnly As Boolean = False
            If bTF = True Then
                Dim ConditionSQL2 As String = ""
                ' Search order: current excluded rows for the customer, then any row for the
                ' customer, then current excluded rows for the customer type. The value only
                ' serves the non-zero test below and is then reset.
                defrangeid = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTID=" & CUSTID & " AND BNOTINC = 'TRUE' AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))")
                If defrangeid = 0 Then
                    defrangeid = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTID=" & CUSTID)
                    If defrangeid = 0 Then
                        defrangeid = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTTYPE=" & ORDTYPE.ToString & " AND BNOTINC = 'TRUE' AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))")
                        ' alter bsql and get all ranges back except the ones set for not inc for customer and custtype, so that un assigned ranges can be assigned that are new
                        ConditionSQL2 = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & NOTREQ & " AND SYSID NOT IN("
                        ConditionSQL2 &= "SELECT IRANGEID FROM agRANGECUSTTYPES WHERE ("
                        ConditionSQL2 &= "(iCUSTTYPE=" & ORDTYPE.ToString & " AND BNOTINC = 'TRUE')) AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    End If
                Else
                    ' alter bsql and get all ranges back except the ones set for not inc for customer and custtype, so that un assigned ranges can be assigned that are new
                    ConditionSQL2 = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & NOTREQ & " AND SYSID NOT IN("
                    ConditionSQL2 &= "SELECT IRANGEID FROM agRANGECUSTTYPES WHERE ((iCUSTID=" & CUSTID & " AND BNOTINC = 'TRUE') "
                    ConditionSQL2 &= " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))))"
                End If
                ' Picks the NOT REQUIRED ranges not excluded for this customer or type; they go
                ' into sFreeStockIDs, with the trailing comma removed.
                If defrangeid <> 0 And ConditionSQL2 <> "" Then
                    If ITEMID <> 0 Then
                        ConditionSQL2 &= " AND S3RANGES.SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & ITEMID & ")"
                    End If
                    ' Special feature to pick two lots of details at once
                    oRange.CommandText = ConditionSQL2
                    Dim oRangeReader2 As OleDbDataReader = oRange.ExecuteReader
                    Do While oRangeReader2.Read
                        sFreeStockIDs &= oRangeReader2("SYSID") & ","
                    Loop
                    oRangeReader2.Close()

                    If sFreeStockIDs <> "" Then
                        sFreeStockIDs = sFreeStockIDs.Substring(0, sFreeStockIDs.Length - 1)
                    End If

                Else
                    ' Without an exclusion query every available NOT REQUIRED range is taken.
                    ConditionSQL2 = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & NOTREQ
                End If

                defrangeid = 0
                oRange.CommandText = ConditionSQL2


                'This line is to overwrite the incorrect 
                'filtering which was happening.
                '*******************************************************
                If sRangeNameFilter <> "" Then
                    ' Appended after the NOT IN subquery closes, so it filters the outer S3RANGES
                    ' rows.
                    oRange.CommandText &= " AND RRANGENAME LIKE '%" & CheckString(sRangeNameFilter) & "%'"
                End If
                '*******************************************************

                If ITEMID <> 0 Then
                    oRange.CommandText &= " AND SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & ITEMID & ")"
                End If

                ' These IDs are also added to ConditionSQL, so an ID can appear in both lists.
                oRangeReader = oRange.ExecuteReader
                Do While oRangeReader.Read

                    ConditionSQL &= oRangeReader("SYSID") & ","

                Loop
                oRangeReader.Close()

            End If

            ' bTF is still False only for bDefault with no category, no customer or type rows, no
            ' name filter and no item.
            If bTF = False Then
                sCommand = "SELECT RRANGENAME,SYSID FROM S3RANGES WHERE RAVAILABLE = 'TRUE' ORDER BY RRANGENAME"
            Else
                ' When no IDs were found and this is not a stock lookup, sCommand keeps the joined
                ' query built above.
                If ConditionSQL <> "" Or sFreeStockIDs <> "" Or bStockLookup = True Then
                    If ConditionSQL <> "" Then
                        ' Example: "12,15," becomes " s3RANGES.SYSID IN (12,15)"; with free IDs
                        ' "30,31" it then gains " OR  s3RANGES.SYSID IN (30,31)".
                        ConditionSQL = ConditionSQL.Substring(0, ConditionSQL.Length - 1)
                        ConditionSQL = " s3RANGES.SYSID IN (" & ConditionSQL & ")"
                    End If
                    If ConditionSQL <> "" And sFreeStockIDs <> "" Then
                        ConditionSQL &= " OR "
                    End If
                    If sFreeStockIDs <> "" Then
                        ConditionSQL &= " s3RANGES.SYSID IN (" & sFreeStockIDs & ")"
                    End If
                    If bStockLookup = True Then
                        Return ConditionSQL
                    End If
                    sCommand = "SELECT RRANGENAME,SYSID FROM S3RANGES WHERE " & ConditionSQL & " ORDER BY RRANGENAME"
                End If
            End If

            If bDefault = False Then
                Return sCommand
            Else
                Return sCommand
            End If
        Else

            ' The function then ends without a Return, so the caller gets Nothing.
            cMsgBoxOK("OK", "Cannot find a default range for this sales order, please check that you've selected and saved a default range.", "No Default Range Found", True, True)

        End If

    End Function

#End Region

#Region "Check Order Ranges"
    'If there are multiple cat types in the order info screen, any particular range won't be one of these ranges, will it?
    'cable,interface,monitor
    Public Function checkOrderRanges(ByVal rangeID As Integer, ByVal ordID As Integer) As Boolean
        Dim bXLAT As Boolean = Nothing
        Dim CATID As Integer = 0
        CATID = GetID("RCATTYPE", "S3RANGES", "SYSID=" & rangeID)
        Dim [oF] As OleDbCommand
        Dim sSQL As String
        ' Here NOT REQUIRED is found by its description in s3RANGECATTYPES, giving the category ID
        ' compared below.
        Dim NOTREQ As Integer = GetID("SYSID", "s3RANGECATTYPES", "RDESCRIPTION='NOT REQUIRED'")

        ' A range in the NOT REQUIRED category never conflicts.
        If CATID = NOTREQ Then
            Return False
        End If
        bXLAT = False

        sSQL = "SELECT COUNT(s3ORDERDETAIL.SYSID) FROM s3ORDERDETAIL INNER JOIN s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
        sSQL &= " WHERE RCATTYPE <> " & CATID & " AND RCATTYPE <> " & NOTREQ & " AND SORDERID= " & ordID
        [oF] = New OleDbCommand(sSQL, myDad.myOleConnection)

        Dim icpid As Long
        ' FixNullInt turns the scalar COUNT into a number before the greater-than-zero test.
        icpid = FixNullInt([oF].ExecuteScalar)
        If icpid > 0 Then bXLAT = True
        If bXLAT = True Then
            Return True
        End If

        Return False
    End Function
#End Region

#Region "GetDefaultColour"
    ''' <summary>
    ''' Returns the colour of the first s3RANGEDEFCARC row for the range; there is no ORDER BY, so
    ''' with several rows the database chooses which. No row gives Nothing, which becomes 0 in the
    ''' Long.
    ''' </summary>
    Private Function GetDefColourID(ByVal myRangeID As Long) As Long

        ' Function to return a default colourID for a given rangeID, returns 0 if there is none.
        Dim myID As Long = 0

        Try

            ' redefine the string

            Dim myCOLourCOMManager As New OleDbCommand
            Dim COLOURCODE As String
            COLOURCODE = "SELECT TOP 1 s3COLOURS.SYSID "
            COLOURCODE = COLOURCODE & "FROM s3RANGEDEFCARC LEFT OUTER JOIN "
            COLOURCODE = COLOURCODE & "s3COLOURS ON s3RANGEDEFCARC.COLOURID = s3COLOURS.SYSID "
            COLOURCODE = COLOURCODE & "WHERE RANGEID = " & myRangeID.ToString

            myCOLourCOMManager.CommandText = COLOURCODE
            myCOLourCOMManager.Connection = myDad.myOleConnection
            ' A null SYSID from the outer join cannot convert to Long and throws, so the Catch
            ' also returns 0.
            myID = myCOLourCOMManager.ExecuteScalar

        Catch ex As Exception

            ' everything went pear-shaped, guess there's no default colour :(
            myID = 0

        End Try

        Return myID

    End Function
#End Region

#Region "GetSignature"
    ''' <summary>
    ''' Loads the typed name and signature bytes for the order and repaints. Empty bytes leave the
    ''' current _signature as it is; unreadable or missing bytes clear its strokes instead.
    ''' </summary>
    Private Sub GetSignature(ByVal sORDER As String)

        txtSigName.Text = GetText("s3ORDERINFO", "sSIGTYPEDNAME", "sORDERID=" & sORDER)
        Dim bits As Byte() = GetSignaturePic(myDad, sORDER)
        Try
            If bits.Length > 0 Then
                _signature = New SignatureData(bits)
                picSignature.Invalidate()
            End If
        Catch ex As Exception
            Try
                ' The inner Try covers _signature still being Nothing when no signature was loaded
                ' before.
                _signature.Lines.Clear()
            Catch threeerr As Exception

            End Try
            picSignature.Invalidate()

        End Try


    End Sub
#End Region

#Region "ViewSignature_CheckChanged"
    ''' <summary>
    ''' Checking reloads the order's signature and shows only Panel2; unchecking shows only Panel1.
    ''' </summary>
    Private Sub chViewSig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chViewSig.CheckedChanged

        If chViewSig.Checked = True Then
            GetSignature(iOrdNo)

            SplitContainerControl5.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Else
            SplitContainerControl5.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If

    End Sub
#End Region

#Region "DrawSignature"
    ''' <summary>
    ''' Background and border are drawn before the transform, so they stay unscaled; a missing
    ''' signature or zero recorded size stops there, leaving no scale computed from a zero size.
    ''' </summary>
    Private Sub DrawSignature(ByVal g As Graphics)

        g.Clear(Color.Cornsilk)
        g.DrawRectangle(Pens.Gray, 0, 0, picSignature.Width - 1, picSignature.Height - 1)
        If _signature Is Nothing Then Exit Sub
        If _signature.Width = 0 Or _signature.Height = 0 Then Exit Sub
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim xform As New Drawing2D.Matrix
        ' Maps the recorded canvas onto the picture box; a 200x100 signature in a 400x150 box
        ' scales by 2 and 1.5.
        xform.Scale(CSng(picSignature.Width) / CSng(_signature.Width), CSng(picSignature.Height) / CSng(_signature.Height))
        g.Transform = xform
        For Each pts As Point() In _signature.Lines
            ' draw the curve line
            If Not pts Is Nothing Then
                ' DrawCurve needs at least two points, so single-point strokes are skipped; 0.5
                ' sets the curve tension.
                If pts.Length > 1 Then
                    g.DrawCurve(Pens.Firebrick, pts, 0.5F)
                End If
            End If
        Next pts
    End Sub
#End Region

#Region "PaintSig"
    ''' <summary>
    ''' Runs for each repaint, including those GetSignature requests through Invalidate.
    ''' </summary>
    Private Sub picSignature_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSignature.Paint
        DrawSignature(e.Graphics)
    End Sub
#End Region

End Class
