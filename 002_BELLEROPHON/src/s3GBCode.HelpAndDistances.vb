' Helpers for the main form: showing per-control help from the agHELP table, making grayscale
' copies of images, computing distances in miles between postcodes, querying order progress and
' customer spend, and writing stock and lookup audit rows. For distances, GetDistFromPostCodes
' reads cached coordinates from s3UKPOST, asks GetLatLong for any postcode not found there and
' stores the answer, then passes both points to GetDist. GetLatLong records each web request
' through IncrementTransaction. All database work uses the ADODB and OleDb connections held by the
' passed frmBellerophon, so both must be open before these routines run.
Imports ADODB
Imports System.Net
Imports System.Xml
Imports DevExpress.XtraEditors
Imports System.Data.OleDb

Partial Module s3GBCode
#Region "Help"
    ''' <summary>
    ''' Looks up the help row for a form and control pair and fills frmHelp with it. Users with
    ''' SecClear 10 get an editable window: update and delete when a row exists, add when none does.
    ''' Other users only see existing text, and see nothing when there is no row or its HELPTEXT is
    ''' empty.
    ''' </summary>
    Public Sub ShowHelp(ByVal myFormName As String, ByVal myObjectName As String, ByRef myMain As frmBellerophon, ByVal myObjectCap As String, Optional ByVal myObj As Object = Nothing)
        Dim RecsAff As Integer = Nothing
        Dim rsTmp As ADODB.Recordset = Nothing
        Dim strSQL As String = Nothing
        Dim ExcMessage As Exception
        ' The whole routine does nothing while cnstShowHelp is off.
        If cnstShowHelp = True Then
            RecsAff = 0
            ' A masked editor's inner text box carries no useful name of its own, so the owning
            ' editor's name is used as the lookup key instead; any failure here leaves the name
            ' empty.
            If myObjectName = "" Then

                Try
                    If TypeOf (myObj) Is TextBoxMaskBox Then myObjectName = myObj.OwnerEdit.Name
                Catch ExcMessage

                End Try

            End If

            rsTmp = New ADODB.Recordset
            ' Quotes are doubled so names containing an apostrophe still form valid literals; TOP
            ' 1 means only the first matching row is used if duplicates exist.
            strSQL = "SELECT TOP 1 * FROM agHELP WHERE (FORM='" & Replace(myFormName, "'", "''") & "') AND (OBJECT='" & Replace(myObjectName, "'", "''") & "')"
            Try
                rsTmp.Open(strSQL, myMain.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rsTmp.RecordCount > 0 Then
                    If FixNull(rsTmp.Fields("HELPTEXT").Value) <> "" Then
                        ' Clearance 10 gets the edit layout, with a title text box instead of the
                        ' label and a taller window (180 against 160).
                        If myMain.SecClear = 10 Then
                            frmHelp.txtHelpMsg.Properties.ReadOnly = False
                            frmHelp.btnUpdateHelp.Visible = True
                            frmHelp.BtnAddHelp.Visible = False
                            frmHelp.TitleTxt.Visible = True
                            frmHelp.lblHelpTitle.Visible = False
                            frmHelp.deletebtn.Visible = True
                            frmHelp.Height = 180
                        Else

                            frmHelp.txtHelpMsg.Properties.ReadOnly = True
                            frmHelp.btnUpdateHelp.Visible = False
                            frmHelp.BtnAddHelp.Visible = False
                            frmHelp.lblHelpTitle.Visible = True
                            frmHelp.TitleTxt.Visible = False
                            frmHelp.deletebtn.Visible = False
                            frmHelp.Height = 160
                        End If


                        frmHelp.myDad = myMain

                        frmHelp.txtHelpMsg.Text = StringTrans(rsTmp.Fields("HELPTEXT").Value)
                        ' The row's SYSHELP key travels in the Tag so frmHelp can tell which
                        ' record to update or delete.
                        frmHelp.txtHelpMsg.Tag = rsTmp.Fields("SYSHELP").Value.ToString

                        frmHelp.lblHelpTitle.Text = StringTrans(rsTmp.Fields("TITLE").Value)
                        frmHelp.TitleTxt.Text = StringTrans(rsTmp.Fields("TITLE").Value)
                        frmHelp.BringToFront()

                    End If
                Else
                    ' No row exists, so only clearance 10 sees the window. The form and object
                    ' names are kept in tempform and tempobj so a new row can be added under the
                    ' same key, with the control's caption offered as the title.
                    If myMain.SecClear = 10 Then

                        frmHelp.txtHelpMsg.Properties.ReadOnly = False
                        frmHelp.btnUpdateHelp.Visible = False
                        frmHelp.BtnAddHelp.Visible = True
                        frmHelp.TitleTxt.Visible = True
                        frmHelp.lblHelpTitle.Visible = False
                        frmHelp.deletebtn.Visible = False

                        frmHelp.myDad = myMain
                        frmHelp.txtHelpMsg.Text = " "
                        frmHelp.txtHelpMsg.Tag = " "
                        frmHelp.tempform = myFormName
                        frmHelp.tempobj = myObjectName
                        frmHelp.TitleTxt.Text = myObjectCap
                        frmHelp.BringToFront()
                    End If
                End If


            Catch ex As Exception
                ' Any failure while reading or filling the form is reported to the user instead of
                ' being thrown to the caller.
                cMsgBoxOK("Ok", "Error Showing Help.", "Help Error", False, False)

            Finally
                ' Closing here runs on both the success and the error path, so the recordset is
                ' not left open.
                If rsTmp.State = ObjectStateEnum.adStateOpen Then rsTmp.Close()
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns a new bitmap in which each pixel's red, green and blue become their integer average;
    ''' the source image is not modified.
    ''' </summary>
    Function Grayscale(ByVal myImage As Image) As Image
        Dim myBitmap As Bitmap = New Bitmap(myImage)
        Dim rgb As Integer

        'Loop through the images pixels to reset color.
        For x As Integer = 0 To myBitmap.Width - 1
            For y As Integer = 0 To myBitmap.Height - 1



                ' Integer division truncates, for example R=200, G=100, B=51 gives 351 \ 3 = 117.
                rgb = (CInt(myBitmap.GetPixel(x, y).R) + CInt(myBitmap.GetPixel(x, y).G) + CInt(myBitmap.GetPixel(x, y).B)) \ 3

                ' FromArgb with three components sets alpha to 255, so transparent pixels come out
                ' opaque.
                myBitmap.SetPixel(x, y, Color.FromArgb(rgb, rgb, rgb))
            Next
        Next
        Return myBitmap
    End Function

    ''' <summary>
    ''' Returns the great-circle distance in miles between two postcodes. Each postcode is looked up
    ''' in s3UKPOST first; a miss is geocoded through GetLatLong and inserted, so later calls for
    ''' the same postcode are served from the table.
    ''' </summary>
    Public Function GetDistFromPostCodes(ByVal myMain As frmBellerophon, ByVal PostCodeStart As String, ByVal PostCodeEnd As String, Optional ByVal CountryCodeStart As String = "", Optional ByVal CountryCodeEnd As String = "") As Double
        Dim Locations(1) As Double
        Dim LocSave(1) As Double
        Dim foundStart As Boolean = False
        Dim foundEnd As Boolean = False
        Dim tmpSQL As String
        Dim rsT As ADODB.Recordset
        Dim oCmd As OleDbCommand
        Dim strSQL As String

        Dim tmpSQL1 As String
        Dim oCmd1 As OleDbCommand


        ' An empty country code is treated as UK for the web lookup.
        If CountryCodeStart = "" Then CountryCodeStart = "UK"
        If CountryCodeEnd = "" Then CountryCodeEnd = "UK"
        tmpSQL = "SELECT LAT, LNG FROM s3UKPOST WHERE PCD=" & "'" & Replace(PostCodeStart, "'", "''") & "'"
        rsT = New ADODB.Recordset
        rsT.Open(tmpSQL, myMain.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' The start point counts as found only when the row exists and LAT is not null; otherwise
        ' it is geocoded below.
        If rsT.RecordCount > 0 Then

            If Not rsT.Fields("LAT").Value Is System.DBNull.Value And Not rsT.Fields("LNG").Value Is Nothing Then
                Locations(0) = rsT.Fields("LAT").Value

                Locations(1) = rsT.Fields("LNG").Value
                foundStart = True
            End If
        End If



        rsT.Close()

        tmpSQL = "SELECT LAT, LNG FROM s3UKPOST WHERE PCD=" & "'" & Replace(PostCodeEnd, "'", "''") & "'"

        rsT.Open(tmpSQL, myMain.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rsT.RecordCount > 0 Then

            If Not rsT.Fields("LAT").Value Is System.DBNull.Value And Not rsT.Fields("LNG").Value Is Nothing Then
                LocSave(0) = rsT.Fields("LAT").Value

                LocSave(1) = rsT.Fields("LNG").Value
                foundEnd = True
            End If
        End If

        rsT.Close()
        ' The coordinates returned here are stored as they are, including zeros when the response
        ' held no Lat or Lon.
        If Not foundStart Then

            If CountryCodeStart = "" Then CountryCodeStart = "UK"
            Locations = GetLatLong(myMain, PostCodeStart, CountryCodeStart)
            strSQL = "INSERT INTO s3UKPOST (PCD,LAT,LNG) VALUES ('" & Replace(PostCodeStart, "'", "''") & "','" & Locations(0).ToString & "','" & Locations(1).ToString & "')"

            oCmd = New OleDbCommand
            oCmd.Connection = myMain.myOleConnection
            oCmd.CommandText = strSQL
            oCmd.ExecuteNonQuery()
        End If
        If Not foundEnd Then

            If CountryCodeEnd = "" Then CountryCodeEnd = "UK"
            LocSave = GetLatLong(myMain, PostCodeEnd, CountryCodeEnd)

            tmpSQL1 = "INSERT INTO s3UKPOST (PCD,LAT,LNG) VALUES ('" & Replace(PostCodeEnd, "'", "''") & "','" & LocSave(0).ToString & "','" & LocSave(1).ToString & "')"

            oCmd1 = New OleDbCommand
            oCmd1.Connection = myMain.myOleConnection
            oCmd1.CommandText = tmpSQL1
            oCmd1.ExecuteNonQuery()


        End If
        ' Locations holds the start point and LocSave the end point, each as latitude then
        ' longitude.
        Return GetDist(myMain, Locations(0), Locations(1), LocSave(0), LocSave(1))
    End Function

    ''' <summary>
    ''' Haversine formula on a sphere of radius 3960 miles, inputs in degrees. Example: (0,0) to
    ''' (0,1) gives dlon 0.017453 rad, a about 7.615E-5, c about 0.017453, and 3960 * c is about
    ''' 69.1 miles. The myMain argument is not used.
    ''' </summary>
    Public Function GetDist(ByVal myMain As frmBellerophon, ByVal Lat1 As Double, ByVal Lon1 As Double, ByVal Lat2 As Double, ByVal Lon2 As Double) As Double
        Dim earthRadiusMiles As Double = 3960 ' Earth's radius in Miles
        Dim a As Double
        Dim c As Double
        Dim dlon As Double
        Dim dlat As Double


        ' Differences are converted from degrees to radians before the trigonometry.
        dlat = (Lat2 - Lat1) * (Math.PI / 180)
        dlon = (Lon2 - Lon1) * (Math.PI / 180)
        a = Math.Pow(Math.Sin(dlat / 2), 2) + Math.Cos(Lat1 * (Math.PI / 180)) * Math.Cos(Lat2 * (Math.PI / 180)) * Math.Pow(Math.Sin(dlon / 2), 2)

        ' Atan2 of sqrt(a) and sqrt(1-a) gives the central angle in radians; identical points give
        ' a = 0 and a distance of 0.
        c = 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))

        ' Multiply Earth's radius in miles by c.

        Return earthRadiusMiles * c
    End Function

    ''' <summary>
    ''' Adds a row whose count is one more than the highest iCOUNT in the table. An empty table
    ''' gives a count of 1.
    ''' </summary>
    Private Sub IncrementTransaction(ByVal myMain As frmBellerophon)
        Dim strSQL As String = "SELECT TOP 1 iCOUNT FROM agTRANSACTION ORDER BY iCOUNT DESC"
        Dim oCmd As OleDbCommand
        Dim objTranCount As Object
        oCmd = New OleDbCommand
        oCmd.CommandText = strSQL
        oCmd.Connection = myMain.myOleConnection
        ' ExecuteScalar returns Nothing when the table has no rows, which is the case handled
        ' next.
        objTranCount = oCmd.ExecuteScalar
        If objTranCount Is Nothing Then
            objTranCount = 0

        End If
        ' Each row gets a key from GetNewSeed, the current time in month-first format with
        ' seconds, and the logged-in user's id.
        strSQL = "INSERT INTO agTRANSACTION (SYSTRANSACTION, iCOUNT, dDATE, iUSERID) VALUES (" & GetNewSeed(myMain).ToString & ", " & (objTranCount + 1).ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'," & myMain.UserId.ToString & ")"
        oCmd.CommandText = strSQL
        oCmd.Connection = myMain.myOleConnection
        oCmd.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Geocodes a postcode through a remote HTTP service and returns latitude and longitude as a
    ''' two-element array. An element stays 0 when the response holds no matching element.
    ''' </summary>
    Private Function GetLatLong(ByVal myMain As frmBellerophon, ByVal myPost As String, Optional ByVal CountryCode As String = "") As Double()

        Dim UKPost As New XmlDocument
        Dim ElementCurrentlyIn As String
        Dim Locations(1) As Double
        Dim strURL As String = ""
        ' The country code is added to the query only when one is given; the postcode is placed in
        ' the URL without encoding.
        If Not CountryCode = "" Then
            strURL = "http://developer.multimap.com/API/geocode/1.2/dravonex_api12?postalCode=" & myPost & "&countryCode=" & CountryCode

        Else

            strURL = "http://developer.multimap.com/API/geocode/1.2/dravonex_api12?postalCode=" & myPost
        End If


        Dim TheRequest As WebRequest = WebRequest.Create(strURL)
        Dim TheResponse As WebResponse = TheRequest.GetResponse()
        Dim XReader As New XmlTextReader(TheResponse.GetResponseStream())
        ElementCurrentlyIn = ""
        ' One transaction row is logged per request, after a response has been received and before
        ' it is parsed.
        IncrementTransaction(myMain)
        ' The reader remembers the last element it entered, so the text that follows a Lat or Lon
        ' element is taken as that coordinate; if an element repeats, the last value wins.
        While XReader.Read()
            Select Case XReader.NodeType
                Case XmlNodeType.Element
                    ElementCurrentlyIn = XReader.Name
                Case XmlNodeType.Text

                    If ElementCurrentlyIn = "Lat" Then
                        Locations(0) = XReader.Value
                    End If

                    If ElementCurrentlyIn = "Lon" Then
                        Locations(1) = XReader.Value
                    End If

            End Select

        End While
        XReader.Close()
        TheResponse.Close()


        ' Index 0 is latitude and index 1 is longitude, matching the order GetDistFromPostCodes
        ' expects.
        Return Locations
    End Function

    ''' <summary>
    ''' True when myStr exactly equals any entry; an empty array gives False.
    ''' </summary>
    Public Function CompareSplitString(ByVal entries() As String, ByVal myStr As String) As Boolean
        Dim res As Boolean = False
        For Each entry As String In entries
            If myStr = entry Then
                res = True
                Exit For

            End If

        Next
        Return res


    End Function

    ''' <summary>
    ''' Returns the highest progress order for an order's detail lines whose progress order compares
    ''' to sVal with the given operator. It returns 0 when the operator is rejected, no row matches,
    ''' or the query fails.
    ''' </summary>
    Public Function GetLatestProg(ByVal myOrder As String, ByVal sSymbol As String, ByVal sVal As String, ByVal myMain As frmBellerophon) As Int16
        Dim myProgOrder As Int16 = 0
        Dim sSQL As String = ""
        sSQL = "SELECT TOP (1) ISNULL(s3ORDERPROGRESS.oORDER, 0) AS ProgOrd "
        sSQL += "FROM s3ORDERDETAIL LEFT OUTER JOIN "
        sSQL += "s3ORDERPROGRESS ON s3ORDERDETAIL.sDETPROG = s3ORDERPROGRESS.SYSID "
        Dim sOp As String = If(sSymbol Is Nothing, "", sSymbol.Trim())
        ' Only these comparison operators may be placed into the SQL text, after trimming; for
        ' example " >= " is accepted as ">=", while "LIKE" returns 0 without running a query.
        If Array.IndexOf(New String() {"=", "<", ">", "<=", ">=", "<>", "!="}, sOp) < 0 Then
            Return myProgOrder
        End If
        ' Detail lines with no progress record count as order 0 through ISNULL, so they can still
        ' match comparisons such as "= 0".
        sSQL += "WHERE(s3ORDERDETAIL.sORDERID = ?) AND (ISNULL(s3ORDERPROGRESS.oORDER, 0) " & sOp & " ?) "

        sSQL += "ORDER BY s3ORDERPROGRESS.oORDER DESC"
        Dim lOLECmd As New OleDb.OleDbCommand
        lOLECmd.CommandText = sSQL
        lOLECmd.Connection = myMain.myOleConnection
        ' OleDb binds "?" markers by position, so the order id must be added before the compare
        ' value; a Nothing argument is sent as DBNull.
        lOLECmd.Parameters.AddWithValue("?", If(myOrder, CObj(DBNull.Value)))
        lOLECmd.Parameters.AddWithValue("?", If(sVal, CObj(DBNull.Value)))
        Try
            ' When no row matches, ExecuteScalar gives Nothing, which converts to 0.
            myProgOrder = lOLECmd.ExecuteScalar

        Catch ex As Exception

        End Try

        Return myProgOrder

    End Function

    ''' <summary>
    ''' Sums NetValue over the customer's orders that are not yet invoiced and are live, delivered
    ''' or complete. It returns 0 when none match or the query fails.
    ''' </summary>
    Public Function GetCustSpend(ByVal sCustID As String, ByRef myMain As frmBellerophon) As Double
        Dim dReturn As Double = 0.0#
        Dim strSQL As String
        Dim oLSCmd As New OleDbCommand
        strSQL = "SELECT ISNULL(SUM(agORDERPRICE.NetValue),0) AS TOTINVVAL "

        strSQL += "FROM s3ORDERS LEFT OUTER JOIN "
        strSQL += "agORDERPRICE ON s3ORDERS.SYSID = agORDERPRICE.OrderNo "

        ' A null INVOICED is treated as not invoiced; orders with no price rows add nothing to the
        ' sum.
        strSQL += "WHERE (s3ORDERS.CUSTID = ?) AND (ISNULL(s3ORDERS.INVOICED,'False') = 'False') AND "
        strSQL += "(s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " OR s3ORDERS.ORDSTATUS=" & cnstDELIVERED & " OR s3ORDERS.ORDSTATUS=" & cnstCOMPORDER & ")"

        Try

            oLSCmd.CommandText = strSQL
            oLSCmd.Connection = myMain.myOleConnection
            oLSCmd.Parameters.AddWithValue("?", If(sCustID, CObj(DBNull.Value)))
            dReturn = oLSCmd.ExecuteScalar
            ' Formatting and converting back rounds to two decimals, for example 123.456 becomes
            ' 123.46.
            dReturn = Format(dReturn, "0.00")
        Catch ex As Exception

        End Try
        Return dReturn

    End Function

    ''' <summary>
    ''' Writes one agSTOCKTRANSACTION row for a stock movement, keyed by GetNewSeed and stamped with
    ''' the user and the time to the minute.
    ''' </summary>
    Public Sub logTransaction(ByVal stockID As Integer, ByVal rangeID As Integer, ByVal moveType As Integer, ByRef myMain As frmBellerophon, ByVal ID As String, Optional ByVal currQTYB As Integer = 0, _
    Optional ByVal currQTYA As Integer = 0, Optional ByVal allocQTYB As Integer = 0, Optional ByVal allocQTYA As Integer = 0, Optional ByVal ordQTYB As Integer = 0, _
    Optional ByVal ordQTYA As Integer = 0, Optional ByVal unAllocB As Integer = 0, Optional ByVal unAllocA As Integer = 0, Optional ByVal QTY As Integer = 0, _
    Optional ByVal field As String = "")

        Dim oCmd As OleDbCommand
        Dim strSql As String
        Dim strFieldB As String
        Dim strFieldA As String

        oCmd = New OleDbCommand
        strSql = ""
        strFieldB = ""
        strFieldA = ""

        ' With no field name, every before and after quantity is written along with the ID.
        If field = "" Then
            strSql = "INSERT INTO agSTOCKTRANSACTION (sysSTOCKTRANSACTION,STOCKID, CRID, MOVETYPE, QTY, CURRQTYB, CURRQTYA, ALLOCQTYB, ALLOCQTYA, ORDQTYB, ORDQTYA, unAllocQTYB, unAllocQTYA, USERID, dDATE, ID)"
            strSql += " VALUES (" & GetNewSeed(myMain) & ","
            strSql += stockID & ","
            strSql += rangeID & ", "
            strSql += moveType & ", "
            strSql += QTY & ","
            strSql += currQTYB & ", "
            strSql += currQTYA & ", "
            strSql += allocQTYB & ", "
            strSql += allocQTYA & ", "
            strSql += ordQTYB & ", "
            strSql += ordQTYA & ", "
            strSql += unAllocB & ", "
            strSql += unAllocA & ", "

            strSql += Str(myMain.UserId) & ",'"
            strSql += Format(Now, "MM/dd/yyyy H:mm") & "', '" & Replace(ID, "'", "''") & "') "
        Else
            ' A field name selects one before/after column pair; the pair is always filled from
            ' currQTYB and currQTYA, and ID is not written in this form.
            Select Case field
                Case "sCURRENT"
                    strFieldB = "currQTYB"
                    strFieldA = "currQTYA"


                Case "sALLOCATED"
                    strFieldB = "allocQTYB"
                    strFieldA = "allocQTYA"

                Case "sONORDER"
                    strFieldB = "ordQTYB"
                    strFieldA = "ordQTYA"

            End Select

            ' An unrecognised field name leaves the SQL empty, so nothing is inserted and no error
            ' is raised.
            If strFieldB <> "" And strFieldA <> "" Then


                strSql = "INSERT INTO agSTOCKTRANSACTION (sysSTOCKTRANSACTION,STOCKID, CRID, MOVETYPE, QTY, " & strFieldB & ", " & strFieldA & ", USERID, dDATE)"
                strSql += " VALUES (" & GetNewSeed(myMain) & ","
                strSql += stockID & ","
                strSql += rangeID & ", "
                strSql += moveType & ", "
                strSql += QTY & ", "
                strSql += currQTYB & ", "
                strSql += currQTYA & ", "
                strSql += Str(myMain.UserId) & ",'"
                strSql += Format(Now, "MM/dd/yyyy H:mm") & "') "

            End If


        End If


        Try

            If Not strSql = "" Then

                oCmd.CommandText = strSql
                oCmd.Connection = myMain.myOleConnection
                oCmd.ExecuteNonQuery()

            End If

        Catch ex As Exception
            ' Insert failures are reported in a message box rather than thrown, so callers
            ' continue either way.
            cMsgBoxOK("OK", "Error populating agSTOCKTRANSACTION", "Error", True, True)
        End Try

    End Sub

End Module
