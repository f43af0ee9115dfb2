' Creates the database rows that make up a new stock item, and copies bill-of-materials lines from
' another product into the item open on the form. Commands run on myDad.myOleConnection and
' recordsets open on myDad.myConnection. Each insert takes its primary key from
' s3GBCode.GetNewSeed, and the ADD methods take the new item's stock ID as MainCode so that
' description, structure, colour, range and BOM rows all point at it. ADDCOLOURS and ADDRANGE walk
' a recordset and, for each row, insert a child row and then call AddLevels or AddRangeLevels to
' add the matching level row. Many errors are caught and either shown or dropped, so later steps
' still run.
Imports ADODB
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region "Generic_Functions"
    ''' <summary>
    ''' Returns the SYSID of the first row in sTableName whose sFieldName equals sFieldText. The
    ''' table and field names are joined into the SQL text, while the value goes in as a parameter,
    ''' with Nothing sent as an empty string. When no row matches, ExecuteScalar returns Nothing and
    ''' .ToString throws, so iLong stays 0. Callers therefore get 0 both for "not found" and for a
    ''' failed query.
    ''' </summary>
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim iLong As Long
        Dim myCmd As New OleDbCommand("SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        myCmd.Parameters.AddWithValue("?", If(sFieldText, ""))
        Try
            iLong = CLng(myCmd.ExecuteScalar.ToString)
        Catch ex As Exception

        End Try
        Return iLong
    End Function
    ''' <summary>
    ''' Same lookup as GetSYSIDfromTEXT but returns the sSTOCKID column, again giving 0 when there
    ''' is no match or any error.
    ''' </summary>
    Private Function GetSYSIDfromTEXT2(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim iLong As Long
        Dim myCmd As New OleDbCommand("SELECT TOP 1 sSTOCKID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        myCmd.Parameters.AddWithValue("?", If(sFieldText, ""))
        Try
            iLong = CLng(myCmd.ExecuteScalar.ToString)
        Catch ex As Exception

        End Try
        Return iLong
    End Function
    ''' <summary>
    ''' Double.ToString with no format adds no group separators, so 1234.5 becomes "1234.5" and
    ''' stays a single SQL value.
    ''' </summary>
    Function FixNum(ByVal myNum As Double) As String
        Try
            ' The invariant culture always gives a dot as decimal separator, and this text goes
            ' straight into SQL.
            Return myNum.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Return "0.0"
        End Try
    End Function
    ''' <summary>
    ''' Builds a quoted SQL literal by copying each character and doubling every single or double
    ''' quote, then wrapping the result in single quotes; O'Brien becomes 'O''Brien' and an empty
    ''' string becomes ''. Mystr must not be Nothing, since its Length is read.
    ''' </summary>
    Public Function FixString(ByVal Mystr As String) As String
        Dim q As Int16
        FixString = "'"
        For q = 1 To Mystr.Length
            If Mid(Mystr, q, 1) <> "" And Mid(Mystr, q, 1) <> "" Then
                FixString = FixString + Mid(Mystr, q, 1)
                ' Double quotes are doubled as well, so 6" becomes 6"".
                If Mid(Mystr, q, 1) = "'" Or Mid(Mystr, q, 1) = """" Then
                    FixString = FixString + Mid(Mystr, q, 1)
                End If
            End If
        Next
        FixString = FixString + "'"
    End Function
    ''' <summary>
    ''' Same escaping as FixString but with no surrounding quotes, for text placed inside a literal
    ''' the caller quotes itself; O'Brien becomes O''Brien.
    ''' </summary>
    Public Function FixString2(ByVal Mystr As String) As String
        Dim q As Int16
        FixString2 = ""
        For q = 1 To Mystr.Length
            If Mid(Mystr, q, 1) <> "" And Mid(Mystr, q, 1) <> "" Then
                FixString2 = FixString2 + Mid(Mystr, q, 1)
                If Mid(Mystr, q, 1) = "'" Or Mid(Mystr, q, 1) = """" Then
                    FixString2 = FixString2 + Mid(Mystr, q, 1)
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Copies the first character unchanged and escapes only from the second character on, so a
    ''' leading quote is not doubled: 'AB'C becomes 'AB''C. For an empty string Mid returns "" and
    ''' the loop from 2 to 0 never runs, so "" is returned.
    ''' </summary>
    Public Function FixString3(ByVal Mystr As String) As String
        Dim q As Int16
        FixString3 = Mid(Mystr, 1, 1)
        For q = 2 To Mystr.Length
            If Mid(Mystr, q, 1) <> "" And Mid(Mystr, q, 1) <> "" Then
                FixString3 = FixString3 + Mid(Mystr, q, 1)
                If Mid(Mystr, q, 1) = "'" Or Mid(Mystr, q, 1) = """" Then
                    FixString3 = FixString3 + Mid(Mystr, q, 1)
                End If
            End If
        Next
    End Function
#End Region

#Region "Stock_Functions"
    ''' <summary>
    ''' Inserts the s3STOCKDESCRIPTION row for stock ID MainCode and returns the SYSID seeded for
    ''' it. The seed is taken before the insert, so that ID is returned even when the insert fails
    ''' and the error is only shown. sOURCODE passes through s3GBCode.CheckString inside quotes. The
    ''' four flag columns are written as 0, and sSOLDBY as 'E'.
    ''' </summary>
    Private Function ADDDESCRIPTION(ByVal MainCode As Long, ByVal sOURCODE As String, ByVal ShortDesc As String, ByVal LongDesc As String) As Long
        Dim myCmd As New OleDbCommand
        Dim sSQL As String
        Dim nSYSID As String = s3GBCode.GetNewSeed(myDad).ToString
        sSQL = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH,sSOLDBY) VALUES ("
        sSQL = sSQL & nSYSID.ToString & ","
        sSQL = sSQL & "?,"
        sSQL = sSQL & "?,"
        ' Stock type is the SYSID of the s3STOCKTYPES row with code "1"; if none exists, 0 is
        ' written.
        sSQL = sSQL & GetSYSIDfromTEXT("s3STOCKTYPES", "sTYPECODE", "1").ToString & ",'"
        sSQL = sSQL & s3GBCode.CheckString(sOURCODE) & "',"
        sSQL = sSQL & MainCode.ToString & ",0,0,0,0,'E')"

        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        ' OLE DB binds "?" markers by position, so LongDesc must be added first (sDESCRIPTION) and
        ' ShortDesc second (sSHORTDESC); swapping these lines swaps the two columns.
        myCmd.Parameters.AddWithValue("?", If(LongDesc, ""))
        myCmd.Parameters.AddWithValue("?", If(ShortDesc, ""))
        Try
            myCmd.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return CLng(nSYSID)
    End Function

    ''' <summary>
    ''' Inserts one s3STOCKLEVELS row for MainCode and ColId with a maximum level of 250, and
    ''' minimum, allocated, current and on-order all 0. ADDCOLOURS passes the SYSID of the
    ''' s3STOCKCOLOURS row it has just inserted as ColId.
    ''' </summary>
    Private Sub AddLevels(ByVal MainCode As Long, ByVal ColId As Long)
        Dim myCmd As New OleDbCommand
        Dim qString As String
        Dim Myset As New ADODB.Recordset
        Dim nSYSID As String

        ' The outer Try also covers a failure in GetNewSeed, which the inner Try does not reach.
        Try
            nSYSID = s3GBCode.GetNewSeed(myDad).ToString

            qString = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER) VALUES (" & nSYSID.ToString & "," & MainCode.ToString & "," & ColId.ToString & ",250,0,0,0,0)"
            myCmd.Connection = myDad.myOleConnection
            myCmd.CommandText = qString
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Inserts one s3STOCKRANGELEVELS row for MainCode and RangeId, with sMAX 1 and every other
    ''' quantity 0.
    ''' </summary>
    Private Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long)
        Dim myCmd As New OleDbCommand
        Dim qString As String
        Dim Myset As New ADODB.Recordset
        Dim nSYSID As String

        Try
            If 1 = 1 Then
                nSYSID = s3GBCode.GetNewSeed(myDad).ToString

                qString = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER) VALUES (" & nSYSID.ToString & "," & MainCode.ToString & "," & RangeId.ToString & ",0,0,1,0,0)"
                myCmd.Connection = myDad.myOleConnection
                myCmd.CommandText = qString
                Try
                    myCmd.ExecuteScalar()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Adds a BOM line making ChildCode a part of MainCode, with quantity 1 and the handing SYSID
    ''' whose hCODE is "U" (0 if absent). Insert errors are dropped, so the caller gets no sign of
    ''' failure.
    ''' </summary>
    Private Sub ADDBOM(ByVal MainCode As Long, ByVal ChildCode As Long)
        Dim myCmd As New OleDbCommand
        Dim sSQL As String
        Dim nSYSID As String
        nSYSID = s3GBCode.GetNewSeed(myDad).ToString
        sSQL = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY,bHANDING) VALUES (" & nSYSID.ToString & "," & MainCode.ToString & "," & ChildCode.ToString & ",1," & GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", "U").ToString & ")"
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        Try
            myCmd.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives the new item the colour set of a template item. The code held in the s3ZCONST row
    ''' DRAW_POWER_DEF_CODE is turned into that item's sSTOCKID, and each of its s3STOCKCOLOURS rows
    ''' is copied for MainCode, each followed by a level row from AddLevels. For example, a template
    ''' with three colour rows yields three colour rows and three level rows. It returns 1 in every
    ''' case.
    ''' </summary>
    Private Function ADDCOLOURS(ByVal MainCode As Long) As Long
        Dim myCmd As New OleDbCommand
        Dim sSQL As String
        Dim desCode As Long
        Dim Myset As New ADODB.Recordset
        Dim nSYSID As String
        Dim sDESCODE As String

        sSQL = "SELECT sVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_CODE'"
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL

        Try
            sDESCODE = myCmd.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try


        sSQL = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & sDESCODE & "'"
        myCmd.CommandText = sSQL
        Try
            ' If no description has that code, ExecuteScalar returns Nothing and desCode becomes
            ' 0, so the colours of stock ID 0 are read instead.
            desCode = myCmd.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try

        sSQL = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & desCode.ToString

        Myset.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        Try
            ' MoveFirst raises an error on an empty recordset, so a template with no colours ends
            ' in the message box below rather than adding nothing quietly.
            Myset.MoveFirst()
            While Not Myset.EOF
                nSYSID = s3GBCode.GetNewSeed(myDad).ToString
                sSQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES (" & nSYSID.ToString & "," & MainCode.ToString & "," & Myset.Fields("sCOLOURID").Value.ToString & ")"
                myCmd.Connection = myDad.myOleConnection
                myCmd.CommandText = sSQL
                Try
                    myCmd.ExecuteScalar()
                    ' AddLevels runs only when the colour insert did not throw, and receives the
                    ' new colour row's SYSID so the level row points at this item's own colour
                    ' row.
                    AddLevels(MainCode, CLng(nSYSID))
                Catch ex As Exception
                End Try
                Myset.MoveNext()
            End While
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Myset.Close()
        Return 1
    End Function

    ''' <summary>
    ''' For every s3RANGES row named 'NOT REQUIRED', adds an s3STOCKRANGECOSTING row for MainCode
    ''' with list price 0.0 and lead time 10, then a range level row through AddRangeLevels. It
    ''' returns 1 in every case.
    ''' </summary>
    Private Function ADDRANGE(ByVal MainCode As Long, ByVal sCODE As String) As Long
        Dim myCmd As New OleDbCommand
        Dim Myset As New ADODB.Recordset
        Dim sSQL As String
        Dim nSYSID As String
        Dim nDate As String
        Dim nTime As String

        sSQL = "SELECT * FROM s3RANGES where rRANGENAME='NOT REQUIRED'"

        Myset.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

        Try
            Myset.MoveFirst()
            While Not Myset.EOF

                nDate = Format(Now, "MM/dd/yyyy")
                nTime = Format(Now, "hh:mm:ss")

                nSYSID = s3GBCode.GetNewSeed(myDad).ToString

                Dim sCOST As String
                Dim sCosting As String

                Dim sCUSTCODEMT As String
                Dim ssCUSTCODE As String

                sCUSTCODEMT = s3GBCode.cnstDefCustCode
                ssCUSTCODE = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", sCUSTCODEMT)

                sCOST = "0.0"
                sCosting = "0.0"

                sSQL = "INSERT INTO s3STOCKRANGECOSTING ("
                sSQL = sSQL & "SYSID,"
                sSQL = sSQL & "sSTOCKID,"
                sSQL = sSQL & "sRANGEID,"
                sSQL = sSQL & "sLISTPRICE,"
                sSQL = sSQL & "sLEADTIME"
                sSQL = sSQL & ") VALUES ("
                sSQL = sSQL & nSYSID.ToString & ","
                sSQL = sSQL & MainCode.ToString & ","
                sSQL = sSQL & Myset.Fields("SYSID").Value.ToString & ","
                sSQL = sSQL & sCosting.ToString & ","
                sSQL = sSQL & "10"
                sSQL = sSQL & ")"
                myCmd.Connection = myDad.myOleConnection
                myCmd.CommandText = sSQL
                ' This insert has no Try of its own: an error jumps to the outer Catch and ends
                ' the loop, so the remaining ranges get no costing or level rows.
                myCmd.ExecuteScalar()
                ' add range levels !!!!
                AddRangeLevels(MainCode, CLng(Myset.Fields("SYSID").Value.ToString))
                Myset.MoveNext()
            End While
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Myset.Close()

        Return 1
    End Function

    ''' <summary>
    ''' Holds four edge values as text that is pasted straight into the s3STOCKSTRUCTURE insert, so
    ''' each value must be valid numeric SQL text.
    ''' </summary>
    Structure Edgeinfo
        Dim edge1 As String
        Dim edge2 As String
        Dim edge3 As String
        Dim edge4 As String
    End Structure

    ''' <summary>
    ''' Returns "0" for all four edges whatever sEdge holds.
    ''' </summary>
    Private Function getEdge(ByVal sEdge As String) As Edgeinfo
        getEdge.edge1 = "0"
        getEdge.edge2 = "0"
        getEdge.edge3 = "0"
        getEdge.edge4 = "0"
    End Function

    Private Function getHanding(ByVal sHAND As String) As String

        Return "NH"
    End Function

    ''' <summary>
    ''' Inserts the s3STOCKSTRUCTURE row for MainCode with sizes sx, sy and sz, edges from getEdge,
    ''' all twelve groove columns set to 0, the SYSID of the s3MATERIALTYPE row marked
    ''' sDEFTYPE='True' as material, and the handing whose hCODE is "U". For example, sx=600, sy=720
    ''' and sz=18 put "600,720,18" into VALUES. The seeded SYSID is returned even if the insert
    ''' fails.
    ''' </summary>
    Private Function ADDStructure(ByVal MainCode As Long, ByVal sx As Double, ByVal sy As Double, ByVal sz As Double) As Long
        Dim myCmd As New OleDbCommand
        Dim sSQL As String
        Dim nSYSID As String
        Dim myHAND As String
        Dim nHANDSC As String
        Dim nEDGES As String

        nSYSID = s3GBCode.GetNewSeed(myDad).ToString

        nEDGES = "No Edge"
        myHAND = "U"

        sSQL = "INSERT INTO s3STOCKSTRUCTURE ("
        sSQL = sSQL & "SYSID,"
        sSQL = sSQL & "sSTOCKID,"
        sSQL = sSQL & "sX,"
        sSQL = sSQL & "sY,"
        sSQL = sSQL & "sZ,"
        sSQL = sSQL & "sEDGE1,"
        sSQL = sSQL & "sEDGE2,"
        sSQL = sSQL & "sEDGE3,"
        sSQL = sSQL & "sEDGE4,"
        sSQL = sSQL & "sGROOVE1x,"
        sSQL = sSQL & "sGROOVE2x,"
        sSQL = sSQL & "sGROOVE3x,"
        sSQL = sSQL & "sGROOVE4x,"
        sSQL = sSQL & "sGROOVE1y,"
        sSQL = sSQL & "sGROOVE2y,"
        sSQL = sSQL & "sGROOVE3y,"
        sSQL = sSQL & "sGROOVE4y,"
        sSQL = sSQL & "sGROOVE1z,"
        sSQL = sSQL & "sGROOVE2z,"
        sSQL = sSQL & "sGROOVE3z,"
        sSQL = sSQL & "sGROOVE4z,"
        sSQL = sSQL & "sMATERIALTYPE,"
        sSQL = sSQL & "sHANDING"
        sSQL = sSQL & ") VALUES ("
        sSQL = sSQL & nSYSID.ToString & ","
        sSQL = sSQL & MainCode.ToString & ","
        ' FixNum keeps a dot decimal, so 18.5 stays "18.5"; a "18,5" would add an extra value and
        ' shift every later column.
        sSQL = sSQL & FixNum(sx) & ","
        sSQL = sSQL & FixNum(sy) & ","
        sSQL = sSQL & FixNum(sz) & ","
        sSQL = sSQL & getEdge(nEDGES).edge1 & ","
        sSQL = sSQL & getEdge(nEDGES).edge2 & ","
        sSQL = sSQL & getEdge(nEDGES).edge3 & ","
        sSQL = sSQL & getEdge(nEDGES).edge4 & ","
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & "0,"
        sSQL = sSQL & s3GBCode.GetID("SYSID", "s3MATERIALTYPE", "sDEFTYPE='True'", myDad).ToString & ","
        sSQL = sSQL & GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", myHAND).ToString
        sSQL = sSQL & ")"
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        Try
            myCmd.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return CLng(nSYSID)
    End Function

    ''' <summary>
    ''' Overwrites the s3STOCKSTRUCTURE row of toCode with the values of fromCode's row, using one
    ''' scalar subquery per column. toCode must already have a structure row, since an UPDATE
    ''' creates none. If fromCode has no row, each subquery yields NULL and the columns are set to
    ''' NULL. If fromCode has several rows, the subqueries return more than one value, the database
    ''' rejects the statement, and the error is shown.
    ''' </summary>
    Private Sub CopyStructure(ByVal fromCode As Long, ByVal toCode As Long)
        Dim myCmd As New OleDbCommand
        Dim sSQL As String
        Dim nSYSID As String
        nSYSID = s3GBCode.GetNewSeed(myDad).ToString

        sSQL = "UPDATE s3STOCKSTRUCTURE Set "
        sSQL = sSQL & "sX =(SELECT sx FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sY=(SELECT sy FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sZ=(SELECT sz FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sEDGE1=(SELECT sEDGE1 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sEDGE2=(SELECT sEDGE2 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sEDGE3=(SELECT sEDGE3 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sEDGE4=(SELECT sEDGE4 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE1x=(SELECT sGROOVE1x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE2x=(SELECT sGROOVE2x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE3x=(SELECT sGROOVE3x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE4x=(SELECT sGROOVE4x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE1y=(SELECT sGROOVE1y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE2y=(SELECT sGROOVE2y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE3y=(SELECT sGROOVE3y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE4y=(SELECT sGROOVE4y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE1z=(SELECT sGROOVE1z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE2z=(SELECT sGROOVE2z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE3z=(SELECT sGROOVE3z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sGROOVE4z=(SELECT sGROOVE4z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sMATERIALTYPE=(SELECT sMATERIALTYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        sSQL = sSQL & "sHANDING=(SELECT sHANDING FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & ") "
        sSQL = sSQL & "WHERE sSTOCKID=" & toCode.ToString

        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        Try
            myCmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SYSID of the s3KBBTYPE row whose sKBBTYPECODE is myKBB. "NULL", "" and Nothing
    ''' (which VB treats as equal to "") are all looked up as "O". If nothing matches, ExecuteScalar
    ''' returns Nothing and the result is 0. On an error the message is shown and the result is also
    ''' 0.
    ''' </summary>
    Private Function ADDKBBTYPE(ByVal myKBB As String) As Long
        Dim myCmd As OleDbCommand
        Dim sSQL As String
        Dim nSYSID As String
        nSYSID = s3GBCode.GetNewSeed(myDad).ToString
        myCmd = New OleDbCommand

        If myKBB = "NULL" Or myKBB = "" Then myKBB = "O"

        sSQL = "SELECT TOP 1 SYSID from s3KBBTYPE where sKBBTYPECODE=?"
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = sSQL
        myCmd.Parameters.AddWithValue("?", myKBB)
        Try
            ADDKBBTYPE = myCmd.ExecuteScalar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Ticks every item in lvColours.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim i As Integer
        For i = 0 To Me.lvColours.Items.Count - 1
            lvColours.Items(i).Checked = True
        Next

    End Sub

    ''' <summary>
    ''' Clears the tick on every item in lvColours.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim i As Integer
        For i = 0 To Me.lvColours.Items.Count - 1
            lvColours.Items(i).Checked = False
        Next

    End Sub

    Private Sub btUpdateColFromRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateColFromRanges.Click

        MsgBox("BETA")

    End Sub

    ''' <summary>
    ''' Appends the BOM of the product whose code is typed in tbAddCode to the item open on the form
    ''' (iStockSYSCODE). The typed code has its quotes doubled before being placed in the condition.
    ''' The item cannot copy from itself, and a result of 0 or less is reported as not found.
    ''' </summary>
    Private Sub btCopySubFromProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopySubFromProduct.Click

        Dim mySYSCODE As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Me.tbAddCode.Text.Replace("'", "''") & "'")

        If mySYSCODE = iStockSYSCODE Then
            s3GBCode.cMsgBoxOK("Ok", "You cannot add itself as a part.", "BOM Error", False, False)
            Exit Sub
        End If

        If mySYSCODE > 0 Then

            Dim RSMe As ADODB.Recordset
            RSMe = New ADODB.Recordset
            Dim sQuery As String

            ' reverse
            sQuery = "SELECT * FROM s3BILLOFMATERIALS WHERE bSTOCKID=" & mySYSCODE.ToString

            RSMe.Open(sQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

            Try

                ' MoveFirst raises an error when the source product has no BOM rows, which sends
                ' control to the "has no BOM" message; the delete and UpdateBom are skipped then.
                RSMe.MoveFirst()
                While Not RSMe.EOF

                    ' bCHILDORDER is re-counted before each insert, so lines append in order: if
                    ' the item already has 2 lines and the source has 3, the new lines get orders
                    ' 3, 4 and 5. Str puts a leading space before positive numbers, which is
                    ' harmless in the value list.
                    InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER", _
                        s3GBCode.GetNewSeed(myDad).ToString & "," & _
                        RSMe.Fields("bCHILD").Value.ToString & "," & _
                        Me.iStockSYSCODE.ToString & "," & _
                        RSMe.Fields("bQTY").Value.ToString & "," & _
                        s3GBCode.FixNullInt(RSMe.Fields("bHANDING").Value).ToString & "," & _
                        Str(s3GBCode.CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & Me.iStockSYSCODE.ToString) + 1))

                    RSMe.MoveNext()

                End While


                ' now delete the part
                DELETEData("s3BILLOFMATERIALS", "bCHILD=" & Me.iStockSYSCODE.ToString & " AND bSTOCKID=" & Me.iStockSYSCODE.ToString)

                ' get total
                Me.UpdateBom(Me.iStockSYSCODE)


            Catch
                s3GBCode.cMsgBoxOK("Ok", "A '" & Me.tbAddCode.Text & "' has no BOM.", "No BOM Found", False, False)

            End Try
            RSMe.Close()

        Else
            s3GBCode.cMsgBoxOK("Ok", "A '" & Me.tbAddCode.Text & "' was not Found.", "Not Found", False, False)
        End If

    End Sub
End Class
