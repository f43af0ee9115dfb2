' Checks an item code typed on the sales order form against the stock catalogue and, when it
' resolves to exactly one published row, copies that row's details into the form's item fields.
' CheckCodeExists escapes its inputs for SQL and narrows the search to the customer's allowed
' ranges. It then runs an exact query, followed by up to three fallback queries on "NOT REQUIRED"
' range or colour rows. A single row is checked for publish state, order type and range/colour
' availability. Zero or several rows instead fill the find-codes list from a LIKE search. A
' passing row is finally checked against block rules and swap-item bill-of-materials rows, and
' CheckSwapTypeChoice repopulates the decor-end combo along the way; the caller gets back "OK" or
' "ERROR".
Imports ADODB
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing

Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared at the start of every CheckCodeExists call.
    ''' </summary>
    Private CodeTextChanged As Boolean
    ''' <summary>
    ''' Concatenated unquoted into "sORDID=" conditions, so it must hold a numeric order ID as text.
    ''' </summary>
    Private iOrdNo As String

    ''' <summary>
    ''' Both IDs are filled from the RANGEID and COLOURID columns of the single matched row; the
    ''' range ID is used again by the swap-item range check.
    ''' </summary>
    Private iItemRangeID, iItemCarcassID As Long

    ''' <summary>
    ''' Used when the specific customer has no range row, so the range lookup falls back to the
    ''' customer type.
    ''' </summary>
    Private iCustTypeID As Long

    ''' <summary>
    ''' Comma-separated stock type codes. For customer type "I", a code found in this list blanks
    ''' sNotReq, so the fallback queries match a range name of '' instead of 'NOT REQUIRED'.
    ''' </summary>
    Private sIgnoreNOTREQCheck As String

    ''' <summary>
    ''' Supplies both connections used here: the OleDb one for the scalar range check and the ADODB
    ''' one for the recordsets.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Shows the row count of the LIKE search as "Items (n)", including "Items (0)".
    ''' </summary>
    Friend WithEvents lblItemsFound As System.Windows.Forms.Label
    ''' <summary>
    ''' Its text is placed unquoted into an "iCUSTID=" condition, so it must be numeric.
    ''' </summary>
    Friend WithEvents lblCUSTID As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown for worktops sold by "L" or "A" and hidden for every other item.
    ''' </summary>
    Friend WithEvents lblWtopLen As System.Windows.Forms.Label
    ''' <summary>
    ''' For worktops sold by "E" it receives LENGTH divided by 1000 instead of user input.
    ''' </summary>
    Friend WithEvents txtWtopLen As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the LENGTH column (s3STOCKSTRUCTURE.sX) of the matched row, or whatever FixNull
    ''' returns for a null.
    ''' </summary>
    Friend WithEvents lblITEMLENGTH As System.Windows.Forms.Label
    ''' <summary>
    ''' When checked, the exact query and all of its fallbacks are restricted to a SYSID of -99999,
    ''' so the LIKE search normally runs instead.
    ''' </summary>
    Friend WithEvents chkboxItemFuzzy As System.Windows.Forms.CheckBox


#Region " Misc Function Calls "


#End Region


#Region " Check Code Exists "

    ''' <summary>
    ''' bShowMsg only controls the "No Matches" message. bIgnoreWtopCol drops the default worktop
    ''' colour and the default carcass code from the colour match. myRange may be cleared inside the
    ''' method when it is not among the allowed ranges.
    ''' </summary>
    Private Function CheckCodeExists(ByVal myItemCode As String, ByVal myRange As String, ByVal myCarcass As String, Optional ByVal bShowMsg As Boolean = True, Optional ByVal bIgnoreWtopCol As Boolean = False) As String
        Dim bSwapType As Boolean
        ' Starts as "ERROR", so every path that does not reach one valid row returns "ERROR",
        ' including the caught-exception path.
        Dim sResult As String = "ERROR"
        Dim myCmd As OleDbCommand
        Dim bCancel As Boolean = False
        CodeTextChanged = False
        bSwapType = False
        ' Range name matched by the fallback queries; it may be blanked for customer type "I"
        ' below.
        Dim sNotReq As String = "NOT REQUIRED"
        myCmd = New OleDbCommand
        myCmd.Connection = myDad.myOleConnection

        ' Doubling single quotes lets each value sit inside a quoted SQL literal; for example
        ' O'NEIL becomes O''NEIL.
        Dim sCodeSQL As String = Replace(myItemCode, "'", "''")
        Dim sRangeSQL As String = Replace(myRange, "'", "''")
        Dim sCarcassSQL As String = Replace(myCarcass, "'", "''")
        ' The default worktop and carcass text boxes are read here and used as extra colour
        ' matches.
        Dim sDefWtopSQL As String = Replace(txtDefWorktop.Text, "'", "''")
        Dim sDefCarcSQL As String = Replace(txtDefCarcass.Text, "'", "''")

        Dim iStockID, iStockType As Long
        Dim sIgnoreList() As String
        Dim cSep() As Char
        Dim sTypeCode As String
        Dim bMultiple, bUseRanges As Boolean
        Dim rs As ADODB.Recordset
        Dim iRangeCustID As Long
        Dim sOrdType, sLevel1 As String
        Dim iLevel1, iLevel2 As Long
        Dim sFilter, sRangeFilter, sSQL, sWhere, sKBBType, sRanges, sFullSQL As String
        Dim iPos As Short
        Dim iLoop As Integer
        Dim sCode As String
        Dim lvItem As ListViewItem
        Dim iSwapStockID, iSwapRangeID As Long

        ' Chain of lookups for customer type "I": code to stock ID, stock ID to stock type, stock
        ' type to type code. The type code is then tested against the ignore list.
        If lblCustType.Text = "I" Then
            iStockID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & sCodeSQL & "'")
            iStockType = GetID("sSTOCKTYPE", "s3STOCKDESCRIPTION", "sSTOCKID=" & iStockID.ToString)
            sTypeCode = GetText("s3STOCKTYPES", "sTYPECODE", "SYSID=" & iStockType.ToString)
            cSep = New Char() {","c}
            sIgnoreList = sIgnoreNOTREQCheck.Split(cSep, StringSplitOptions.None)
            If s3GBCode.CompareSplitString(sIgnoreList, sTypeCode) Then sNotReq = ""
        End If

        If Not bCancel Then
            Try
                Cursor.Current = Cursors.WaitCursor
                rs = New ADODB.Recordset
                sOrdType = ""
                sKBBType = ""
                sLevel1 = txtLevel1.Text
                iLevel1 = 0
                iLevel2 = 0
                bMultiple = False
                iRangeCustID = 0
                bUseRanges = False

                ' A zero level-1 ID is taken to mean the order has no level-1 category stored yet.
                iLevel1 = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                iLevel2 = GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" & iOrdNo)

                ' Maps txtLevel1 to a one-letter order type: KITCHEN to K, BEDROOM to B, BATHROOM
                ' to A. A missing level-1 ID or empty text gives "BLANK", and any other text
                ' leaves sOrdType as "".
                If txtLevel1.Text = "KITCHEN" Then
                    If iLevel1 <> 0 Then
                        sOrdType = "K"
                    Else
                        sOrdType = "BLANK"
                        sLevel1 = "BLANK"
                    End If
                End If
                If txtLevel1.Text = "BEDROOM" Then
                    If iLevel1 <> 0 Then
                        sOrdType = "B"
                    Else
                        sOrdType = "BLANK"
                        sLevel1 = "BLANK"
                    End If
                End If
                If txtLevel1.Text = "BATHROOM" Then
                    If iLevel1 <> 0 Then
                        sOrdType = "A"
                    Else
                        sOrdType = "BLANK"
                        sLevel1 = "BLANK"
                    End If
                End If
                If txtLevel1.Text = "" Then
                    sOrdType = "BLANK"
                    sLevel1 = "BLANK"
                End If

                ' The list from showRanges is wrapped in parentheses and used as a WHERE condition
                ' in the queries below.
                sRanges = "(" & showRanges(False, True, False) & ")"
                sWhere = ""
                sRangeFilter = ""
                sRangeFilter = sRanges

                ' A row for this exact customer is tried first; failing that, a row for the
                ' customer type that has a range set.
                iRangeCustID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" & lblCUSTID.Text)
                If iRangeCustID <> 0 Then bUseRanges = True
                If iRangeCustID = 0 Then
                    iRangeCustID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" & iCustTypeID.ToString & " AND iRANGEID IS NOT NULL")
                    If iRangeCustID <> 0 Then bUseRanges = True
                End If
                If sRanges <> "" Then bUseRanges = True

                ' Confirms the requested range is among the allowed ranges. A zero or null first
                ' SYSID clears myRange, so the main query searches all allowed ranges. Errors from
                ' this check are swallowed and leave myRange unchanged.
                If bUseRanges Then
                    sSQL = "SELECT SYSID FROM s3RANGES "
                    sSQL = sSQL & " WHERE " & sRangeFilter
                    If myRange <> "" Then sSQL = sSQL & " AND RRANGENAME = '" & sRangeSQL & "'"
                    myCmd.CommandText = sSQL
                    myCmd.Connection = myDad.myOleConnection
                    Try
                        If s3GBCode.FixNullInt(myCmd.ExecuteScalar()) = 0 Then
                            myRange = ""
                            sRangeSQL = ""
                        End If
                    Catch ex As Exception
                    End Try
                End If

                ' With myRange "OAK" and allowed ranges "(X)", the filter becomes
                ' "(s3RANGES.rRANGENAME = 'OAK') AND (X) AND ". With no range it becomes "(X) AND
                ' ".
                sFilter = "(s3RANGES.rRANGENAME = '" & sRangeSQL & "') AND "
                If myRange = "" Then
                    sFilter = sRangeFilter & " AND "
                ElseIf myRange <> "" And sRangeFilter <> "" Then
                    sFilter = sFilter & sRangeFilter & " AND "
                End If

                ' The colour matches on name or code. The carcass value is tried as both; the
                ' default worktop is matched by name and the default carcass by code.
                If Not bIgnoreWtopCol Then
                    sFilter = sFilter & "(s3COLOURS.cNAME = '" & sCarcassSQL & "' OR s3COLOURS.cNAME = '" & sDefWtopSQL & "' OR (s3COLOURS.cCODE='" & sCarcassSQL & "' OR s3COLOURS.cCODE='" & sDefCarcSQL & "'))"
                Else
                    sFilter = sFilter & "(s3COLOURS.cNAME = '" & sCarcassSQL & "' OR (s3COLOURS.cCODE='" & sCarcassSQL & "'))"
                End If

                ' Exact match on the typed code; the fuzzy box replaces this with the -99999 SYSID
                ' condition. Because sSQL carries sWhere, the same condition also applies to the
                ' fallback queries.
                sWhere = "WHERE (s3STOCKDESCRIPTION.sOURCODE = '" & sCodeSQL & "') AND "
                If chkboxItemFuzzy.Checked Then sWhere = "WHERE (s3STOCKDESCRIPTION.SYSID = -99999) AND "

                ' The outer joins start from the stock description, so items without colour, range
                ' or costing rows still return, with nulls in those columns. The aliases are the
                ' names read back through rs.Fields below.
                sSQL = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                sSQL &= "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                sSQL &= "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                sSQL &= "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                sSQL &= "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                sSQL &= "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME,s3STOCKDESCRIPTION.sSOLDBY,s3COLOURS.cAVAILABLE, "
                sSQL &= "s3RANGES.SYSID AS RANGEID, s3COLOURS.SYSID AS COLOURID "
                sSQL &= "FROM s3COLOURS RIGHT OUTER JOIN "
                sSQL &= "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                sSQL &= "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                sSQL &= "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                sSQL &= "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                sSQL &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                sSQL &= "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                sSQL &= "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                sSQL &= sWhere
                ' Only this first query is ordered; the fallback queries omit the ORDER BY.
                sFullSQL = sSQL & sFilter & " ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                ' A keyset cursor is used so that RecordCount gives the real row count; a
                ' forward-only ADO cursor reports -1.
                Try
                    rs.Open(sFullSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                Catch ex As Exception
                    rs.Close()
                End Try

                ' Fallbacks run in order, each only when the previous one returned no rows. First:
                ' the sNotReq range with a 'NOT REQUIRED' colour. Second: the sNotReq range with
                ' the carcass colour (plus the default worktop unless ignored). Third: the
                ' requested range with a 'NOT REQUIRED' colour. None of the fallbacks matches
                ' colour codes.
                If rs.RecordCount = 0 Then
                    rs.Close()
                    sFilter = sRangeFilter & " AND (s3RANGES.rRANGENAME = '" & sNotReq & "' AND "
                    sFilter &= "s3COLOURS.cNAME = 'NOT REQUIRED')"
                    sFullSQL = sSQL & sFilter
                    rs.Open(sFullSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                    If rs.RecordCount = 0 Then
                        rs.Close()
                        sFilter = "(s3RANGES.rRANGENAME = '" & sNotReq & "' AND "
                        If Not bIgnoreWtopCol Then
                            sFilter = sRangeFilter & " AND " & sFilter & "(s3COLOURS.cNAME = '" & sCarcassSQL & "' OR s3COLOURS.cNAME = '" & sDefWtopSQL & "') )"
                        Else
                            sFilter = sRangeFilter & " AND " & sFilter & "(s3COLOURS.cNAME = '" & sCarcassSQL & "') )"
                        End If
                        rs.Open(sSQL & sFilter, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                        If rs.RecordCount = 0 Then
                            rs.Close()
                            sFilter = sRangeFilter & " AND (s3RANGES.rRANGENAME = '" & sRangeSQL & "' AND "
                            sFilter &= "s3COLOURS.cNAME = 'NOT REQUIRED')"
                            rs.Open(sSQL & sFilter, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                        End If
                    End If
                End If

                ' More than one row is handled like no row: both go to the LIKE search and the
                ' pick list.
                If rs.RecordCount > 1 Then
                    bMultiple = True
                Else
                    bMultiple = False
                End If

                If rs.RecordCount > 0 And Not bMultiple Then
                    pFindCodes.Visible = False
                    ' sPUBLISH is compared with the string "True".
                    If rs.Fields("sPUBLISH").Value = "True" Then
                        sKBBType = s3GBCode.FixNull(rs.Fields("sKBBTYPECODE").Value)
                        ' KBB type "O" takes the order's type unless that type is "BLANK". InStr
                        ' then accepts any KBB code containing the order letter; for example "KB"
                        ' with order "B" gives iPos 2, so the type becomes "B" and matches. An
                        ' empty sOrdType makes InStr return 1 for a non-empty code, so any KBB
                        ' type passes.
                        If sKBBType = "O" Then
                            If sOrdType <> "BLANK" Then sKBBType = sOrdType
                        End If
                        iPos = CShort(InStr(sKBBType, sOrdType, CompareMethod.Text))
                        If iPos > 0 Then sKBBType = sOrdType

                        If sOrdType = sKBBType Then
                            ' Fills the form from the single row, enables Add, and moves focus to
                            ' handing; the worktop branch below may move focus again.
                            rs.MoveFirst()
                            txtItemType.Text = s3GBCode.FixNull(rs.Fields("ITEMTYPE").Value)
                            txtItemDesc.Text = s3GBCode.FixNull(rs.Fields("SDESC").Value)
                            txtItemRange.Text = rs.Fields("RANGENAME").Value
                            txtItemCarcass.Text = rs.Fields("cNAME").Value
                            iItemRangeID = rs.Fields("RANGEID").Value
                            iItemCarcassID = rs.Fields("COLOURID").Value
                            lblSTOCKID.Text = rs.Fields("STOCKID").Value
                            lblListPrice.Text = rs.Fields("LISTPRICE").Value
                            lblITEMTYPEID.Text = s3GBCode.FixNull(rs.Fields("sTYPECODE").Value)
                            lblITEMLENGTH.Text = s3GBCode.FixNull(rs.Fields("LENGTH").Value)
                            btnAddItem.Enabled = True
                            sResult = "OK"
                            cboxItemHanding.Focus()

                            ' Worktop sold-by codes: "L" shows length only and zeroes depth; "A"
                            ' shows length and depth; "E" hides both and derives length from
                            ' LENGTH / 1000, so 3000 gives "3". Any other code leaves the fields
                            ' as they were.
                            If txtItemType.Text = "WORKTOPS" Then
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "L" Then
                                    lblWtopLen.Visible = True
                                    txtWtopLen.Visible = True
                                    lblWtopDepth.Visible = False
                                    txtWtopDepth.Visible = False
                                    txtWtopDepth.Text = "0"
                                    txtWtopLen.Focus()
                                End If
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "A" Then
                                    lblWtopLen.Visible = True
                                    txtWtopLen.Visible = True
                                    lblWtopDepth.Visible = True
                                    txtWtopDepth.Visible = True
                                    txtWtopLen.Focus()
                                End If
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "E" Then
                                    lblWtopLen.Visible = False
                                    txtWtopLen.Visible = False
                                    lblWtopDepth.Visible = False
                                    txtWtopDepth.Visible = False
                                    txtWtopLen.Text = CStr(s3GBCode.FixNullDbl(rs.Fields("LENGTH").Value) / 1000)
                                    txtWtopDepth.Text = "0"
                                End If
                            Else
                                lblWtopLen.Visible = False
                                txtWtopLen.Visible = False
                                lblWtopDepth.Visible = False
                                txtWtopDepth.Visible = False
                                txtWtopLen.Text = "0"
                                txtWtopDepth.Text = "0"
                            End If
                        Else
                            ' The level IDs are read again only to choose the message. A missing
                            ' level 1 or level 2 asks for both to be entered and saved; otherwise
                            ' the code is reported as unavailable for sLevel1.
                            iLevel1 = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                            iLevel2 = GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                            If sLevel1 = "BLANK" Or txtLevel2.Text = "" Or iLevel1 = 0 Or iLevel2 = 0 Then
                                s3GBCode.cMsgBoxOK("Ok", "You must Enter a Level 1 and Level 2 Order Type Categorisation for this Order and it must be Saved.", "Order Level Error", False, False)
                            Else
                                s3GBCode.cMsgBoxOK("Ok", "This Code is not Available in a '" & sLevel1 & "' order type. Choose another Code or contact the relevant person to see if they can make it available for you.", "Code Error", False, False)
                            End If
                            sResult = "ERROR"
                        End If

                        ' These checks also run after an order-type mismatch, so more than one
                        ' message can appear. Each one sets "ERROR" but leaves the fields already
                        ' filled on the form.
                        If rs.Fields("rAVAILABLE").Value = False Then
                            s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Range but the Range itself has been Disabled. Check with the relevant person to see if they can make it available for you.", "Range Availability Error", False, False)
                            sResult = "ERROR"
                        End If
                        If rs.Fields("cAVAILABLE").Value = False Then
                            s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Colour but the Colour itself has been Disabled. Check with the relevant person to see if they can make it available for you.", "Colour Availability Error", False, False)
                            sResult = "ERROR"
                        End If
                    Else
                        s3GBCode.cMsgBoxOK("Ok", "This Code has been flagged as being NOT PUBLISHED at this time. Choose another Code or contact the relevant person to see if they can make it PUBLISHED for you.", "Code Error", False, False)
                        sResult = "ERROR"
                    End If
                Else
                    ' Several rows, or none, lead to a broader search for the pick list. The
                    ' ranges and colours are matched as above, and sNotReq is used for the range.
                    rs.Close()
                    sSQL = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                    sSQL &= "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                    sSQL &= "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                    sSQL &= "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                    sSQL &= "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                    sSQL &= "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME "
                    sSQL &= "FROM s3COLOURS RIGHT OUTER JOIN "
                    sSQL &= "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                    sSQL &= "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                    sSQL &= "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                    sSQL &= "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                    sSQL &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    sSQL &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    sSQL &= "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                    sSQL &= "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                    ' AND binds tighter than OR, so the WHERE becomes two alternatives. The first
                    ' uses the allowed ranges, a code LIKE match, sRangeSQL or sNotReq for the
                    ' range, and a colour match. The second uses the requested range, a colour
                    ' match and a short-description LIKE match. Both require sPUBLISH 'True'.
                    sSQL &= "WHERE "
                    If sRangeFilter <> "" Then sSQL = sSQL & sRangeFilter & " AND "
                    sSQL = sSQL & "(s3STOCKDESCRIPTION.sOURCODE LIKE '%" & sCodeSQL & "%') AND s3STOCKDESCRIPTION.sPUBLISH='True' AND "
                    sSQL = sSQL & "(s3RANGES.rRANGENAME = '" & sRangeSQL & "' OR s3RANGES.rRANGENAME = '" & sNotReq & "') AND "
                    sSQL = sSQL & "(s3COLOURS.cNAME = '" & sCarcassSQL & "' OR s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME = '" & sDefWtopSQL & "') OR "
                    sSQL = sSQL & "(s3RANGES.rRANGENAME = '" & sRangeSQL & "') AND "
                    sSQL = sSQL & "(s3COLOURS.cNAME = '" & sCarcassSQL & "' OR s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME = '" & sDefWtopSQL & "') AND "
                    sSQL = sSQL & "(s3STOCKDESCRIPTION.sSHORTDESC LIKE '%" & sCodeSQL & "%') AND s3STOCKDESCRIPTION.sPUBLISH='True' "
                    sSQL &= "ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                    Try
                        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                    Catch ex As Exception
                        rs.Close()
                    End Try

                    ' Each match becomes a row of code, short description, range and colour. The
                    ' result stays "ERROR" so the user must pick a code from the list.
                    If rs.RecordCount > 0 Then
                        pFindCodes.Visible = True
                        lviewFindCodes.Items.Clear()
                        ' The loop runs RecordCount times, reading the current row and then
                        ' calling MoveNext.
                        For iLoop = 1 To rs.RecordCount
                            sCode = rs.Fields("CODE").Value
                            lvItem = New ListViewItem(sCode)
                            lvItem.SubItems.Add(s3GBCode.FixNull(rs.Fields("SDESC").Value))
                            lvItem.SubItems.Add(s3GBCode.FixNull(rs.Fields("RANGENAME").Value))
                            lvItem.SubItems.Add(s3GBCode.FixNull(rs.Fields("cNAME").Value))
                            lviewFindCodes.Items.AddRange(New ListViewItem() {lvItem})
                            rs.MoveNext()
                        Next
                        sResult = "ERROR"
                    Else
                        ' No match at all disables Add, so an earlier valid code cannot still be
                        ' added.
                        btnAddItem.Enabled = False
                        If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "No Matches were Found for a '" & myItemCode & "' in the Range/Carcass Colour you are choosing.", "Not Found", False, False)
                        sResult = "ERROR"
                    End If
                    lblItemsFound.Text = "Items (" & rs.RecordCount.ToString & ")"
                End If

                rs.Close()
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                ' The recordset is closed only if it is still open, because closing a closed ADO
                ' recordset raises. The wait cursor is restored and a generic message is shown.
                If rs IsNot Nothing AndAlso rs.State <> CInt(ObjectStateEnum.adStateClosed) Then rs.Close()
                Cursor.Current = Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "Error Checking Code Exists.", "Error", False, False)
            End Try
        End If

        ' Block checks use the stock ID written to the form above. When myRange was cleared, the
        ' range comes from the matched row. The product check converts the type code back to its
        ' s3STOCKTYPES SYSID, and a product block also clears the item info.
        If sResult = "OK" Then
            If IsItemTypeBlocked(lblSTOCKID.Text, If(myRange = "", txtItemRange.Text, myRange)) Then
                sResult = "ERROR"
                s3GBCode.cMsgBoxOK("Ok", "The Item Type/Sub Type for a '" & myItemCode & "' has been blocked against the Range you are ordering for.", "Item Type Blocked", False, False)
            End If
            If Me.IsProductBlocked(lblSTOCKID.Text, GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & lblITEMTYPEID.Text & "'").ToString) Then
                sResult = "ERROR"
                s3GBCode.cMsgBoxOK("Ok", "The item code or it's product type has been blocked for this customer/customer type.", "Code/Type Blocked", False, False)
                ClearItemInfo()
            End If
            ' CheckSwapTypeChoice runs whenever the code reached "OK" here, even if a block just
            ' set "ERROR", and it repopulates the decor-end combo.
            bSwapType = CheckSwapTypeChoice(lblSTOCKID.Text)
        End If

        ' Applies only when the item has swap rows and the chosen decor end is flagged as a swap
        ' type. The first swap stock ID found must have a costing row in the matched item's range,
        ' otherwise the code is rejected.
        If sResult = "OK" Then
            If bSwapType Then
                If s3GBCode.GetBool("bSWAPTYPE", "s3ORDERDECOREND", "dCODE = '" & Replace(cboxItemDecEnd.Text, "'", "''") & "'", myDad) Then
                    iSwapStockID = 0
                    iSwapRangeID = 0
                    iSwapStockID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & lblSTOCKID.Text & " AND bSWAPITEM='True'")
                    If iSwapStockID <> 0 Then
                        iSwapRangeID = GetID("sRANGEID", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSwapStockID.ToString & " AND sRANGEID=" & iItemRangeID.ToString)
                        If iSwapRangeID = 0 Then
                            sResult = "ERROR"
                            s3GBCode.cMsgBoxOK("Ok", "The swap items for this product are not available in the range you are trying to order the item in.", "Range Problem", False, False)
                        End If
                    End If
                End If
            End If
        End If

        Return sResult
    End Function

#End Region


#Region "Check for Swap Type Products"

    ''' <summary>
    ''' Counts bill-of-materials rows marked as swap items for the stock ID, treating a null flag as
    ''' 'False'. With none, the decor-end combo excludes swap-type and bought-in swap-type ends and
    ''' the function returns False. Otherwise the combo gets the unfiltered list and the function
    ''' returns True. CheckCodeExists reads cboxItemDecEnd.Text after this repopulation.
    ''' </summary>
    Private Function CheckSwapTypeChoice(ByVal sStockID As String) As Boolean
        Dim bSwap As Boolean = False
        If s3GBCode.CondRecordCountByField(myDad, "SYSID", "s3BILLOFMATERIALS", "ISNULL(bSWAPITEM,'False')='True' AND bSTOCKID=" & sStockID) = 0 Then
            PopDecEnd(cboxItemDecEnd, " AND bSWAPTYPE<>'True' AND bSWAPTYPEBOUGHTIN<>'True' ORDER BY dCODE")
        Else
            PopDecEnd(cboxItemDecEnd, "")
            bSwap = True
        End If
        Return bSwap
    End Function

#End Region

End Class
