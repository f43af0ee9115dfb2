' Works out what a stock item's bill of materials costs in each of its colours, and attaches hover
' help to the form's controls. getCosting2 gets its part list from getMadeIN, which puts parts
' whose SMADEIN flag is false ahead of those flagged true. For each colour it prices every part.
' Flagged parts are costed by scaling a matched production system's supplier cost by area. Other
' parts are costed from the supplier prices of their ranges, with getMy used when a range has
' several suppliers. The queries run on connections held by myDad, mixing OleDb commands and ADODB
' recordsets. The Load handler walks the control tree once to hook DoHelp to MouseHover.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IComparer that orders ListView rows by the text of one sub item column. The comparison is
    ''' String.Compare on text, so numbers sort as strings: "10" comes before "9".
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        ''' <summary>
        ''' Index of the sub item compared. The default of 0 compares the item's own text, since
        ''' SubItems(0) holds it.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        ''' <summary>
        ''' If an argument isn't a ListViewItem or has no sub item col, On Error Resume Next skips
        ''' the Return and the function ends with its default of 0. Such rows compare as equal
        ''' instead of throwing.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            On Error Resume Next
            Return System.String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

    ''' <summary>
    ''' Returns the parts from GetMyParts with those whose SMADEIN resolves to False first and the
    ''' rest after, each group keeping its order. For example, parts 5, 7, 9 with only 7 flagged
    ''' come back as 5, 9, 7.
    ''' </summary>
    Public Function getMadeIN(ByVal stockID As Integer) As ListBox
        Dim myParts As ListBox = s3GBCode.GetMyParts(stockID, myDad)
        Dim readyMade As New ListBox
        Dim toMake As New ListBox
        Dim counter As Integer = 0
        Dim str As String = ""
        Dim myOleCon As New OleDbCommand
        myOleCon.Connection = myDad.myOleConnection

        For counter = 0 To myParts.Items.Count - 1
            ' One lookup per part. The part value is concatenated into the SQL, so it must be
            ' numeric text.
            str = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE " & _
                   "SSTOCKID = " & myParts.Items(counter)
            myOleCon.CommandText = str
            If s3GBCode.FixNullBool(myOleCon.ExecuteScalar) = CBool("False") Then
                readyMade.Items.Add(myParts.Items(counter))
            Else
                toMake.Items.Add(myParts.Items(counter))
            End If
        Next
        ' everything is the same ListBox as readyMade, not a copy. Appending toMake extends
        ' readyMade itself, which is what puts the flagged parts last.
        Dim everything As ListBox = readyMade

        For counter = 0 To toMake.Items.Count - 1
            everything.Items.Add(toMake.Items(counter))
        Next
        Return everything
    End Function


    ''' <summary>
    ''' Prices stockID's parts per colour for costType "Average", "Best" or "Worst", showing each
    ''' part's cost and each colour's total. Any other costType leaves all costs at 0. The result is
    ''' the last colour's total, 0 if the stock has no colours, and 0 if the user presses Cancel.
    ''' </summary>
    Public Function getCosting2(ByVal stockID As String, ByVal costType As String) As Double
        Dim mybelcolourRS As New ADODB.Recordset
        Dim mySQL As String
        Dim rsSuppsRanges As New ADODB.Recordset
        Dim rsRanges As New ADODB.Recordset
        ' stockID is a String passed to getMadeIN's Integer parameter, so it is converted
        ' implicitly and non-numeric text throws.
        Dim myBOM As ListBox = getMadeIN(stockID)
        Dim matType As Integer = 0
        Dim myOleCon, myOleCon2 As New OleDbCommand
        Dim j As Integer = 0

        Dim mySize As Integer = 0
        Dim rangeSize As Integer = 0
        Dim sCount As Integer = 0
        Dim myOleRead As OleDbDataReader
        Dim k As Integer = 0
        Dim suppCount As Integer = 0
        Dim costAv As Double = 0
        Dim thisRangeAverage As Double = 0
        Dim runningTotal As Double = 0

        Dim acb As Double = 0
        Dim aavg As Double = 0
        Dim abest As Double = 0
        Dim aWorst As Double = 0
        mySQL = ""

        myOleCon2.Connection = myDad.myOleConnection
        myOleCon.Connection = myDad.myOleConnection
        mybelcolourRS.ActiveConnection = myDad.myConnection
        rsSuppsRanges.ActiveConnection = myDad.myConnection
        rsRanges.ActiveConnection = myDad.myConnection

        MsgBox("Size of BOM " & myBOM.Items.Count)
        ' Colours are visited in colour id order, and each one is reported in a message box before
        ' moving on.
        mybelcolourRS.Open("SELECT * FROM S3STOCKCOLOURS WHERE SSTOCKID = " & stockID & " ORDER BY sCOLOURID")
        If mybelcolourRS.EOF = False Then
            mybelcolourRS.MoveFirst()
            Do While mybelcolourRS.EOF = False
                ' The total restarts for each colour, so the returned value is the last colour's
                ' total, not a sum over colours.
                runningTotal = 0
                For j = 0 To myBOM.Items.Count - 1
                    myOleCon.CommandText = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE " & _
                                           "SSTOCKID = " & myBOM.Items(j)

                    ' Parts flagged SMADEIN are costed through a production system matching the
                    ' colour and the part's material type. The others go to the Else branch and
                    ' are costed through their own range costing rows.
                    If s3GBCode.FixNullBool(myOleCon.ExecuteScalar) = True Then
                        Dim cReader As OleDbDataReader
                        myOleCon.CommandText = "SELECT SMATERIALTYPE, sX, sY FROM S3STOCKSTRUCTURE" & _
                                    " WHERE SSTOCKID = " & myBOM.Items(j)

                        cReader = myOleCon.ExecuteReader

                        If cReader.HasRows = True Then
                            cReader.Read()
                            matType = s3GBCode.FixNullInt(cReader("SMATERIALTYPE"))
                            ' mySize is the part's area, sX times sY. It is compared with the
                            ' matched system's area below.
                            mySize = s3GBCode.FixNullInt(cReader("sX")) * s3GBCode.FixNullInt(cReader("sY"))
                        End If
                        cReader.Close()

                        ' The join finds production systems (cPRODSYS) linked to this colour and
                        ' material type, together with their size and range costing row. Only the
                        ' first row returned is used.
                        mySQL = "SELECT     s3STOCKSTRUCTURE.sX * s3STOCKSTRUCTURE.sY AS SIZE, s3STOCKSTRUCTURE.sSTOCKID, " & _
                                        "s3STOCKRANGECOSTING.SYSID, s3STOCKRANGECOSTING.SRANGEID "
                        mySQL &= " FROM         s3STOCKCOLMATMATCHES INNER JOIN"
                        mySQL = mySQL & " s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN"
                        mySQL = mySQL & " s3STOCKSTRUCTURE ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKSTRUCTURE.sSTOCKID AND "
                        mySQL = mySQL & " s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID"
                        mySQL = mySQL & " WHERE     (s3STOCKCOLMATMATCHES.cCOLOURID = " & mybelcolourRS.Fields("SCOLOURID").Value & ") AND " & _
                                "(s3STOCKCOLMATMATCHES.cMATTYPE = " & matType & ")"

                        myOleCon.CommandText = mySQL

                        cReader = myOleCon.ExecuteReader
                        If cReader.HasRows = True Then
                            cReader.Read()

                            ' rangeSize is the area of the matched system, the denominator of the
                            ' area ratio.
                            rangeSize = s3GBCode.FixNullInt(cReader("SIZE"))

                            mySQL = "SELECT SSUPPID FROM S3STOCKSUPPS WHERE SSTOCKID = " & cReader("SSTOCKID") & " AND " & _
                                    "SRANGEID = " & cReader("SRANGEID")
                            rsSuppsRanges.Open(mySQL)
                            costAv = 0
                            aWorst = 0
                            ' With no linked suppliers, costAv stays 0 and the part adds nothing
                            ' to the colour's total.
                            If rsSuppsRanges.EOF = False Then
                                sCount = 0
                                rsSuppsRanges.MoveFirst()

                                Do While rsSuppsRanges.EOF = False
                                    ' sCount counts every linked supplier, including one with no
                                    ' price row. For example, prices 10 and 20 plus a supplier
                                    ' without a price average to 30 / 3 = 10.
                                    sCount = sCount + 1
                                    myOleCon2.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 AS COST FROM S3STOCKSUPPLIERS" & _
                                                            " WHERE SSUPPLIERID = " & rsSuppsRanges.Fields("SSUPPID").Value & _
                                                            " AND SRANGECOSTID = " & cReader("SRANGEID")

                                    myOleRead = myOleCon2.ExecuteReader

                                    If myOleRead.HasRows = True Then
                                        myOleRead.Read()
                                        Select Case costType
                                            Case "Average"
                                                costAv = costAv + myOleRead("COST")
                                            Case "Best"
                                                ' abest is not reset per part. The sCount = 1 branch
                                                ' overwrites it with the first supplier's price, so
                                                ' a value from an earlier part is not carried over.
                                                If sCount = 1 Then
                                                    abest = myOleRead("COST")
                                                Else
                                                    If myOleRead("COST") < abest Then
                                                        abest = myOleRead("COST")
                                                    End If
                                                End If
                                            Case "Worst"
                                                ' aWorst starts at 0 for each part, so it ends at
                                                ' the highest price found, or 0 when no price is
                                                ' above zero.
                                                If myOleRead("COST") > aWorst Then
                                                    aWorst = myOleRead("COST")
                                                End If
                                        End Select
                                    End If

                                    myOleRead.Close()
                                    rsSuppsRanges.MoveNext()
                                Loop

                                Select Case costType
                                    Case "Average"
                                        costAv = costAv / sCount
                                    Case "Best"
                                        costAv = abest
                                    Case "Worst"
                                        costAv = aWorst
                                End Select
                            End If
                            ' Scales the system's cost by the part's share of the system's area.
                            ' For example, a 100 x 50 part on a 200 x 100 system costing 40 gives
                            ' 5000 / 20000 * 40 = 10.
                            acb = mySize / rangeSize * costAv
                            runningTotal = runningTotal + acb
                            s3GBCode.cMsgBoxOK("OK", "Cost of " & s3GBCode.GetText("SSHORTDESC", "S3STOCKDESCRIPTION", "SSTOCKID = " & myBOM.Items(j), myDad) & " in " & s3GBCode.GetText("CNAME", "S3COLOURS", "SYSID = " & mybelcolourRS.Fields("SCOLOURID").Value, myDad) & " range " & s3GBCode.GetText("RRANGENAME", "S3RANGES", "SYSID = " & cReader("SRANGEID"), myDad) & " is " & acb, "", False, True)
                            rsSuppsRanges.Close()
                        End If
                        cReader.Close()
                    Else
                        mySQL = "SELECT * FROM S3STOCKRANGECOSTING WHERE SSTOCKID = " & myBOM.Items(j)
                        ' Cursor type 1 (adOpenKeyset) makes RecordCount return the real row
                        ' count. That count chooses between the single-range branch and the
                        ' multi-range branch below.
                        rsRanges.Open(mySQL, myDad.myConnection, 1, -1)
                        aavg = 0
                        abest = 0
                        aWorst = 0
                        If rsRanges.EOF = False Then
                            rsRanges.MoveFirst()
                            If rsRanges.RecordCount = 1 Then
                                ' Single range: its supplier rows are opened for this stock and
                                ' range.
                                mySQL = "SELECT * FROM S3STOCKSUPPS WHERE (S3STOCKSUPPS.sSTOCKID = " & myBOM.Items(j) & _
                                                                    ") AND (S3STOCKSUPPS.sRANGEID = " & rsRanges.Fields("SRANGEID").Value & ")"

                                rsSuppsRanges.Open(mySQL, myDad.myConnection, 1, -1)
                                mySQL = "SELECT (s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2 AS COST FROM s3STOCKSUPPLIERS "
                                ' The price query is filtered on the first supplier row and on the
                                ' range costing SYSID. It is only executed when exactly one
                                ' supplier row exists.
                                If rsSuppsRanges.EOF = False Then
                                    mySQL = mySQL & "WHERE sSUPPLIERID = " & rsSuppsRanges.Fields("SSUPPID").Value & " AND " & _
                                                     "SRANGECOSTID = " & rsRanges.Fields("SYSID").Value
                                End If
                                thisRangeAverage = 0
                                ' One supplier gives its price directly. Several suppliers defer
                                ' to getMy, which combines all of them. None leaves the figure at
                                ' 0.
                                If rsSuppsRanges.RecordCount = 1 Then
                                    myOleCon.CommandText = mySQL
                                    thisRangeAverage = myOleCon.ExecuteScalar
                                    Select Case costType
                                        Case "Best"
                                            If abest = 0 Or thisRangeAverage < abest Then abest = thisRangeAverage
                                        Case "Worst"
                                            If thisRangeAverage < aWorst Then thisRangeAverage = aWorst
                                    End Select
                                ElseIf rsSuppsRanges.RecordCount > 1 Then
                                    rsSuppsRanges.MoveFirst()
                                    Do While rsSuppsRanges.EOF = False
                                        Select Case costType
                                            Case "Average"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                            Case "Best"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                            Case "Worst"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                                Exit Do
                                        End Select
                                        rsSuppsRanges.MoveNext()
                                    Loop

                                End If
                                rsSuppsRanges.Close()
                                ' RecordCount is 1 on this path, so aavg is the range's figure
                                ' itself.
                                aavg = thisRangeAverage / rsRanges.RecordCount
                            Else
                                ' Several ranges: each range yields one figure, and the figures
                                ' are combined by costType after the loop.
                                Do While rsRanges.EOF = False
                                    mySQL = "SELECT * FROM S3STOCKSUPPS WHERE (S3STOCKSUPPS.sSTOCKID = " & myBOM.Items(j) & _
                                                                    ") AND (S3STOCKSUPPS.sRANGEID = " & rsRanges.Fields("SRANGEID").Value & ")"

                                    rsSuppsRanges.Open(mySQL, myDad.myConnection, 1, -1)
                                    mySQL = "SELECT (s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2 AS COST FROM s3STOCKSUPPLIERS "
                                    ' Unlike the single-range path, the WHERE clause is always
                                    ' appended here, using the first supplier row's SSUPPID.
                                    mySQL = mySQL & "WHERE sSUPPLIERID = " & rsSuppsRanges.Fields("SSUPPID").Value & " AND " & _
                                                     "SRANGECOSTID = " & rsRanges.Fields("SYSID").Value
                                    If rsSuppsRanges.RecordCount = 1 Then
                                        myOleCon.CommandText = mySQL
                                        thisRangeAverage = myOleCon.ExecuteScalar
                                        Select Case costType
                                            Case "Best"
                                                If abest = 0 Or thisRangeAverage < abest Then abest = thisRangeAverage
                                            Case "Worst"
                                                ' Keeps the highest range figure for the Worst case.
                                                If thisRangeAverage > aWorst Then aWorst = thisRangeAverage
                                        End Select
                                    Else
                                        Select Case costType
                                            Case "Average"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                            Case "Best"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                                ' A zero abest counts as "nothing yet",
                                                ' so the first result is always taken.
                                                If abest = 0 Or thisRangeAverage < abest Then abest = thisRangeAverage
                                            Case "Worst"
                                                thisRangeAverage = getMy(CInt(myBOM.Items(j)), rsRanges.Fields("SRANGEID").Value, costType)
                                                If thisRangeAverage > aWorst Then aWorst = thisRangeAverage
                                        End Select
                                    End If
                                    rsSuppsRanges.Close()
                                    ' aavg sums every range's figure for the Average case. For
                                    ' example, ranges costing 12 and 18 give Average 15, Best 12
                                    ' and Worst 18.
                                    aavg = aavg + thisRangeAverage
                                    rsRanges.MoveNext()
                                Loop
                                Select Case costType
                                    Case "Average"
                                        ' RecordCount still holds the total row count after the
                                        ' loop has reached EOF.
                                        aavg = aavg / rsRanges.RecordCount
                                    Case "Best"
                                        aavg = abest
                                    Case "Worst"
                                        aavg = aWorst
                                End Select
                            End If
                            ' A part with no range costing rows never reaches this line, so it
                            ' adds nothing.
                            runningTotal = runningTotal + aavg

                        End If
                        rsRanges.Close()
                    End If
                Next

                ' OK moves on to the next colour. Cancel closes the recordset and leaves with Exit
                ' Function, and since the function's return value was never assigned, it returns
                ' 0.
                If MsgBox("Cost of " & s3GBCode.GetText("CNAME", "S3COLOURS", "SYSID = " & mybelcolourRS.Fields("SCOLOURID").Value, myDad) & " is " & runningTotal, MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                    mybelcolourRS.MoveNext()
                Else
                    mybelcolourRS.Close()
                    Exit Function
                End If
            Loop
        End If
        mybelcolourRS.Close()
        Return runningTotal
    End Function

    ''' <summary>
    ''' Returns the average, lowest or highest supplier price for stockID in rangeID, across all its
    ''' range costing rows. It gives a result only when a supplier is linked. Otherwise it returns
    ''' 0.
    ''' </summary>
    Public Function getMy(ByVal stockID As Integer, ByVal rangeID As Integer, ByVal returnType As String) As Double
        Dim myOleCon As New OleDbCommand
        Dim rsSuppsRanges As New ADODB.Recordset
        Dim myRS As ADODB.Recordset
        Dim suppCount As Integer
        Dim mySQL As String = ""
        Dim myList, myRanges As String
        myRanges = ""
        myList = ""
        suppCount = 0

        myOleCon.Connection = myDad.myOleConnection

        ' Prices are keyed by range costing SYSID (SRANGECOSTID), not by range id. So every
        ' matching SYSID is first joined into a comma list for an IN clause, for example "4, 9".
        mySQL = "SELECT SYSID FROM S3STOCKRANGECOSTING WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        myRS = New ADODB.Recordset
        ' Keyset cursor again, so that the RecordCount > 0 test reflects the actual rows.
        myRS.Open(mySQL, myDad.myConnection, 1, -1)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While myRS.EOF = False
                suppCount = suppCount + 1
                If suppCount = 1 Then
                    myRanges = myRS.Fields("SYSID").Value
                Else
                    myRanges = myRanges & ", " & myRS.Fields("SYSID").Value
                End If
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()

        ' Supplier ids are gathered into a second comma list in the same way.
        mySQL = "SELECT * FROM S3STOCKSUPPS WHERE (S3STOCKSUPPS.sSTOCKID = " & stockID & _
                                            ") AND (S3STOCKSUPPS.sRANGEID = " & rangeID & ")"
        rsSuppsRanges.Open(mySQL, myDad.myConnection, 1, -1)
        suppCount = 0
        If rsSuppsRanges.RecordCount > 0 Then
            rsSuppsRanges.MoveFirst()
            Do While rsSuppsRanges.EOF = False
                suppCount = suppCount + 1
                If suppCount = 1 Then
                    myList = rsSuppsRanges.Fields("SSUPPID").Value
                Else
                    myList = myList & ", " & rsSuppsRanges.Fields("SSUPPID").Value
                End If
                rsSuppsRanges.MoveNext()
            Loop
            rsSuppsRanges.Close()

            ' The TOP(1) base query serves Best with an ascending sort and Worst with a descending
            ' one. Average replaces it with AVG over all matches. For example, prices 10, 14 and
            ' 30 give Average 18, Best 10 and Worst 30.
            mySQL = "SELECT TOP(1)(s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2 AS COST FROM s3STOCKSUPPLIERS "
            mySQL = mySQL & "WHERE sSUPPLIERID in (" & myList & ") AND SRANGECOSTID IN (" & myRanges & ")"

            Select Case returnType
                Case "Average"
                    mySQL = "SELECT AVG((s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2) AS COST FROM s3STOCKSUPPLIERS "
                    mySQL = mySQL & "WHERE sSUPPLIERID in (" & myList & ") AND SRANGECOSTID IN (" & myRanges & ")"
                Case "Best"
                    mySQL = mySQL & " ORDER BY COST "
                Case "Worst"
                    mySQL = mySQL & " ORDER BY COST DESC "
            End Select
            myOleCon.CommandText = mySQL
            ' FixNullDbl turns a null result, such as AVG over no matching price rows, into a
            ' Double. Assigning to getMy sets the value that Exit Function returns.
            getMy = s3GBCode.FixNullDbl(myOleCon.ExecuteScalar)
            Exit Function
        Else
            ' With no supplier rows, the function ends without assigning a value and so returns 0.
            rsSuppsRanges.Close()
        End If
    End Function

    ''' <summary>
    ''' Hover handler. It uses the hovered control's Text as the help title, falling back to "Help"
    ''' when reading Text fails or the text is empty. It then passes the form name and the control's
    ''' Name to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpName As String
        Try
            ' sender is typed Object, so .text is resolved late at run time. A sender without such
            ' a member throws, and the Catch handles that.
            helpName = sender.text
        Catch ex As Exception
            helpName = "Help"
        End Try
        If helpName = "" Then helpName = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, helpName, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses depth first, so children are hooked before their parent. Every descendant control
    ''' is hooked, but ParentCont itself is not. Each call adds another handler, so a second call
    ''' would make DoHelp run twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each pCont As Control In ParentCont.Controls
            If pCont.Controls.Count > 0 Then
                ItterateControls(pCont)
            End If
            Try
                AddHandler pCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Hooks hover help once for each form instance, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub
End Class
