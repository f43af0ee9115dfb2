' Rebuilds the order items list view for the order in myOrderNo from the database held by
' myDad.myConnection. Each unexploded detail line is read with one joined query and added as a
' parent row. Right after it, a second query adds that line's child rows, found by sPARENT, with
' blank columns, a different font and a "--->" marker. Rows are grouped by stock type code and
' coloured by progress status. The selection and scroll position are kept across the rebuild, and
' CalcAssembledUnits runs once the list is full.
#Region " Imports "

Imports ADODB
Imports System
Imports System.Drawing.Color
Imports System.Math
Imports System.Convert
Imports System.Windows.Forms.ListView
Imports System.Windows.Forms.MenuItem
Imports BELLEROPHON.s3GBCode

#End Region
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

#Region " Private Sub GetOrderItems() "
    ''' <summary>
    ''' When myTimerRefresh is True the selected row is reselected by index after the rebuild; the
    ''' scroll position is restored whatever the flag is.
    ''' </summary>
    Private Sub GetOrderItems(ByVal myTimerRefresh As Boolean)

        ' -1 means no selection was captured; the reselect step only runs for values of 0 or more.
        Dim myItemCounter As Short = -1
        ' -1 means no top item was captured, so the scroll restore at the end is skipped.
        Dim myStartPos As Short = -1

        ' Raised for the whole rebuild and lowered only after the items recordset is closed, so
        ' other code in the class can tell the list is being refilled.
        myItemsRefresh = True

        Dim rsItems As New Recordset
        Dim strSQL As String

        ' Outer joins keep every detail line even when a lookup row is missing; those columns come
        ' back NULL and are passed through FixNull, FixNullInt or FixNullDbl below. ISNULL gives
        ' TAGGED and DRAWERSMADE a 'False' default and DETPROG a 0 default. TYPECODE is cast to
        ' int so it sorts numerically and its text can be used as a group key.
        strSQL = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
        strSQL += "s3ORDERHANDING.hCODE AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
        strSQL += "s3STOCKDESCRIPTION_2.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
        strSQL += "s3COLOURS.SYSID as sCARCCOL,s3RANGES.SYSID as sRANGEID,s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
        strSQL += "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, "
        strSQL += "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, ISNULL(s3ORDERDETAIL.sDETPROG, 0) AS DETPROG, "
        strSQL += "ISNULL(s3ORDERDETAIL.sDRAWERSMADE, 'False') AS DRAWERSMADE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER, "
        strSQL += "s3ORDERDETAIL.sLENGTH,s3ORDERDETAIL.sWIDTH "
        strSQL += "FROM s3ORDERHANDING RIGHT OUTER JOIN "
        strSQL += "s3ORDERDETAIL LEFT OUTER JOIN "
        strSQL += "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        strSQL += "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        strSQL += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        strSQL += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        strSQL += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID LEFT OUTER JOIN "
        strSQL += "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
        strSQL += "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID ON "
        strSQL += "s3ORDERHANDING.SYSID = s3ORDERDETAIL.sHANDING LEFT OUTER JOIN "
        strSQL += "s3STOCKTYPES RIGHT OUTER JOIN "
        strSQL += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON "
        strSQL += "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
        ' Only lines with sEXPLODED false or NULL are parents here; child lines are fetched
        ' separately per parent by sPARENT.
        strSQL += "WHERE(s3ORDERDETAIL.sORDERID = " & myOrderNo.ToString & ") AND ISNULL(sEXPLODED,'False')='False' "
        ' Within the order, tagged stock comes first, then ascending type code, then made-in items
        ' before others, then by code; rows are added in this order, so it is also their order
        ' inside each group.
        strSQL += "ORDER BY s3ORDERDETAIL.sORDERID, TAGGED DESC, TYPECODE, MADEIN DESC, CODE"


        ' The saved value is the index of the first selected row, counting child rows too, so it
        ' points at a position and not at a record.
        If myTimerRefresh = True Then
            If lviewItems.Items.Count > 0 Then
                If lviewItems.SelectedItems.Count > 0 Then
                    myItemCounter = lviewItems.SelectedItems(0).Index
                End If
            End If
        End If

        'Record the position of the listview scroll
        Try
            ' TopItem is Nothing when the list is empty, so the exception is swallowed and
            ' myStartPos stays -1.
            myStartPos = lviewItems.TopItem.Index
        Catch ex As Exception

        End Try
        Dim i As Short
        'Set the listview parameters
        lviewItems.View = View.Details
        ' Groups are cleared and rebuilt on every call, so they always match the current
        ' s3STOCKTYPES rows.
        lviewItems.ShowGroups = True
        'Empty the lisview
        lviewItems.Items.Clear()
        lviewItems.ShowGroups = True
        lviewItems.Groups.Clear()
        ' The key "0" group is added first; since rows are placed by type code, it receives rows
        ' whose TYPECODE text is "0".
        lviewItems.Groups.Add(New ListViewGroup("0", "Tagged Units"))
        Dim rsTypes As New Recordset

        rsTypes.Open("SELECT * from s3STOCKTYPES", myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        rsTypes.MoveFirst()
        While Not rsTypes.EOF
            ' Each group is keyed by the sTYPECODE text and headed by its upper-cased sTYPEDESC; a
            ' parent row only lands in a group whose key text equals its TYPECODE text.
            lviewItems.Groups.Add(New ListViewGroup(rsTypes.Fields("sTYPECODE").Value.ToString, rsTypes.Fields("sTYPEDESC").Value.ToString.ToUpperInvariant))
            rsTypes.MoveNext()
        End While

        rsTypes.Close()

        ' Open the recordset
        rsItems.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' Now see if any records found, ie has the order been confirmed yet?
        If rsItems.RecordCount > 0 Then
            ' The colour, handing and tag variables are shared by parent and child rows; myHanding
            ' in particular carries the parent's handing into its children.
            Dim myColor As System.Drawing.Color
            Dim myBgColor As System.Drawing.Color
            Dim myHanding As String
            Dim myQty As Int16
            Dim myTagged As String

            ' ... it has, so move to the first record
            rsItems.MoveFirst()
            ' ... and for all assigned records
            For i = 0 To rsItems.RecordCount - 1

                ' Colours start from the red on misty rose default for every row, so a previous
                ' row's status never carries over. The status tests are separate Ifs, and a
                ' DETPROG value that matches none of the constants keeps this default.
                myColor = System.Drawing.Color.Red
                myBgColor = System.Drawing.Color.MistyRose
                ' myTagged is reset here for each parent row and again for each child row.
                myTagged = ""

                myQty = CShort(rsItems.Fields("QTY").Value)
                ' A status below cnstPICKED gets the same colours as the default, so those lines
                ' look like untouched lines.
                If rsItems.Fields("DETPROG").Value < s3GBCode.cnstPICKED Then
                    myColor = System.Drawing.Color.Red
                    myBgColor = System.Drawing.Color.MistyRose
                End If
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstPICKED Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.Red
                End If
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstASSEMBLED Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.Orange
                End If
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstPACKED Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.LimeGreen
                End If
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstAWAITDEL Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.LightBlue
                End If
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstMISSING Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.DarkGray
                End If
                ' Both of these statuses share the DeepSkyBlue background.
                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstDESPATCHED Or rsItems.Fields("DETPROG").Value = s3GBCode.cnstDELNOTSIGNED Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.DeepSkyBlue
                End If

                If rsItems.Fields("DETPROG").Value = s3GBCode.cnstINBAY Then
                    myColor = System.Drawing.Color.White
                    myBgColor = System.Drawing.Color.YellowGreen
                End If

                ' Tagged stock overrides only the text colour to black and keeps the status
                ' background.
                If rsItems.Fields("TAGGED").Value = True Then
                    myTagged = "Yes"
                    myColor = System.Drawing.Color.Black
                End If

                ' MADEIN is not wrapped in ISNULL in the query, hence FixNullBool. A false value
                ' overrides the text colour last. Example: DETPROG equal to cnstPACKED, TAGGED
                ' true and MADEIN false gives a LimeGreen background, DarkBlue text and "Yes" in
                ' the tagged column.
                If Not FixNullBool(rsItems.Fields("MADEIN").Value) Then
                    myColor = System.Drawing.Color.DarkBlue
                End If

                ' The quantity is the row text, column 0; the checkbox mirrors DRAWERSMADE, which
                ' the query never returns as NULL.
                Dim ListItem As New ListViewItem(CStr(myQty))
                ListItem.Checked = rsItems.Fields("DRAWERSMADE").Value
                'Set the forecolor of the text
                ListItem.ForeColor = myColor
                ListItem.BackColor = myBgColor
                'Assign values to the listview

                ListItem.SubItems.Add(rsItems.Fields("STOCKID").Value)
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("CODE").Value))
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("ITEMDESC").Value))
                ' Column 4 shows the line's own sLENGTH when it is positive and the stock width
                ' otherwise. Only the stock width is divided by 1000 for type code 14. Example:
                ' WIDTH 2400 with type 14 shows 2.4, but an sLENGTH of 1800 shows 1800 unscaled.
                If FixNullDbl(rsItems.Fields("sLENGTH").Value) <= 0 Then
                    If FixNullInt(rsItems.Fields("TYPECODE").Value) = 14 Then
                        ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("WIDTH").Value) / 1000)
                    Else
                        ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("WIDTH").Value))
                    End If
                Else
                    ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("sLENGTH").Value))
                End If
                ' Height always comes from the stock structure and is scaled by 1000 only for type
                ' code 14.
                If FixNullInt(rsItems.Fields("TYPECODE").Value) = 14 Then
                    ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("HEIGHT").Value) / 1000)
                Else
                    ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("HEIGHT").Value))
                End If
                ' Column 6 uses a positive order-line sWIDTH in place of the stock depth, scaled
                ' like the width column when it falls back to DEPTH.
                If FixNullInt(rsItems.Fields("sWIDTH").Value) <= 0 Then
                    If FixNullInt(rsItems.Fields("TYPECODE").Value) = 14 Then
                        ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("DEPTH").Value) / 1000)
                    Else
                        ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("DEPTH").Value))
                    End If
                Else
                    ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("sWIDTH").Value))
                End If
                ' Kept in myHanding after this row is built, because the child rows below may show
                ' it in place of their own handing.
                myHanding = s3GBCode.FixNull(rsItems.Fields("HANDING").Value)
                ' Type code 6 rows always show a blank handing column.
                If FixNullInt(rsItems.Fields("TYPECODE").Value) <> 6 Then
                    ListItem.SubItems.Add(myHanding)
                Else
                    ListItem.SubItems.Add("")
                End If
                ' Column 8 holds a single space on parent rows, while child rows get an empty
                ' string there.
                ListItem.SubItems.Add(" ")
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("CARCASS").Value))
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("RANGE").Value))
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("DECCODE").Value))
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("DECHAND").Value))
                ListItem.SubItems.Add(myTagged)
                ' Columns 14 to 17 carry SYSID, DETPROG, TYPECODE and MADEIN, so other code can
                ' read a row's record id and status from fixed indexes.
                ListItem.SubItems.Add(rsItems.Fields("SYSID").Value)
                ListItem.SubItems.Add(rsItems.Fields("DETPROG").Value)
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("TYPECODE").Value))
                ListItem.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("MADEIN").Value))
                ListItem.Group = lviewItems.Groups(s3GBCode.FixNull(rsItems.Fields("TYPECODE").Value))
                ' The carcass colour id and range id ride as Tags on sub-items 5 and 6, the height
                ' and depth columns, so any code reading them must use those indexes.
                ListItem.SubItems(5).Tag = rsItems.Fields("sCARCCOL").Value.ToString
                ListItem.SubItems(6).Tag = rsItems.Fields("sRANGEID").Value.ToString
                ' Column 18 is empty on parent rows and holds "--->" on child rows, which is how
                ' the two kinds can be told apart.
                ListItem.SubItems.Add("")

                lviewItems.Items.Add(ListItem)

                ' A fresh recordset and query run for every parent row, so the cost grows with the
                ' number of parent lines.
                Dim rsitem2 As New Recordset

                ' This query has the same column list as the parent query, plus a join to the
                ' lowest bHANDING per stock id from s3BILLOFMATERIALS. Its HANDING column comes
                ' from the line's own handing, through the s3ORDERHANDING_1 alias.
                strSQL = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
                strSQL += "s3ORDERHANDING_1.hCODE AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
                strSQL += "s3STOCKDESCRIPTION_2.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
                strSQL += "s3COLOURS.SYSID as sCARCCOL,s3RANGES.SYSID as sRANGEID,s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
                strSQL += "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, "
                strSQL += "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, ISNULL(s3ORDERDETAIL.sDETPROG, 0) AS DETPROG, "
                strSQL += "ISNULL(s3ORDERDETAIL.sDRAWERSMADE, 'False') AS DRAWERSMADE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER, "
                strSQL += "s3ORDERDETAIL.sLENGTH,s3ORDERDETAIL.sWIDTH, s3ORDERHANDING.hCODE "

                strSQL += "FROM s3ORDERDECORENDHAND RIGHT OUTER JOIN "
                strSQL += "s3ORDERHANDING INNER JOIN "
                strSQL += "(SELECT bSTOCKID, MIN(bHANDING) AS bHANDING FROM s3BILLOFMATERIALS GROUP BY bSTOCKID) AS s3BILLOFMATERIALS ON s3ORDERHANDING.SYSID = s3BILLOFMATERIALS.bHANDING RIGHT OUTER JOIN "
                strSQL += "s3ORDERDETAIL ON s3BILLOFMATERIALS.bSTOCKID = s3ORDERDETAIL.sITEM LEFT OUTER JOIN "
                strSQL += "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                strSQL += "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                strSQL += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
                strSQL += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
                strSQL += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID ON "
                strSQL += "s3ORDERDECORENDHAND.SYSID = s3ORDERDETAIL.sDECORHAND LEFT OUTER JOIN "
                strSQL += "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
                strSQL += "s3ORDERHANDING AS s3ORDERHANDING_1 ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING_1.SYSID LEFT OUTER JOIN "
                strSQL += "s3STOCKTYPES RIGHT OUTER JOIN "
                strSQL += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON "
                strSQL += "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
                ' Children are matched by order and by sPARENT equal to the parent SYSID, with no
                ' sEXPLODED filter and no ORDER BY, so their order is whatever the database
                ' returns.
                strSQL += "WHERE(s3ORDERDETAIL.sORDERID = " & myOrderNo.ToString & ") AND (s3ORDERDETAIL.sPARENT=" & rsItems.Fields("SYSID").Value.ToString & ")"

                rsitem2.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                ' Now see if any records found, ie has the order been confirmed yet?
                If rsitem2.RecordCount > 0 Then
                    ' ... it has, so move to the first record
                    rsitem2.MoveFirst()
                    ' Children are added right after their parent so they sit directly beneath it
                    ' in the list.
                    While Not rsitem2.EOF ' ... and for all assigned records

                        ' The same colour and tag rules as the parent rows apply to each child
                        ' row, starting from the same defaults.
                        myColor = System.Drawing.Color.Red
                        myBgColor = System.Drawing.Color.MistyRose
                        myTagged = ""

                        myQty = CShort(rsitem2.Fields("QTY").Value)
                        If rsitem2.Fields("DETPROG").Value < s3GBCode.cnstPICKED Then
                            myColor = System.Drawing.Color.Red
                            myBgColor = System.Drawing.Color.MistyRose
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstPICKED Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.Red
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstASSEMBLED Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.Orange
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstPACKED Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.LimeGreen
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstAWAITDEL Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.LightBlue
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstMISSING Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.DarkGray
                        End If
                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstDESPATCHED Or rsitem2.Fields("DETPROG").Value = s3GBCode.cnstDELNOTSIGNED Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.DeepSkyBlue
                        End If

                        If rsitem2.Fields("DETPROG").Value = s3GBCode.cnstINBAY Then
                            myColor = System.Drawing.Color.White
                            myBgColor = System.Drawing.Color.YellowGreen
                        End If

                        If rsitem2.Fields("TAGGED").Value = True Then
                            myTagged = "Yes"
                            myColor = System.Drawing.Color.Black
                        End If

                        If Not FixNullBool(rsitem2.Fields("MADEIN").Value) Then
                            myColor = System.Drawing.Color.DarkBlue
                        End If

                        Dim ListItem2 As New ListViewItem(CStr(myQty))
                        ListItem2.Checked = rsitem2.Fields("DRAWERSMADE").Value
                        'Set the forecolor of the text
                        ListItem2.ForeColor = myColor
                        ListItem2.BackColor = myBgColor
                        'Assign values to the listview

                        ListItem2.SubItems.Add(rsitem2.Fields("STOCKID").Value)
                        ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("CODE").Value))
                        ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("ITEMDESC").Value))
                        If FixNullDbl(rsitem2.Fields("sLENGTH").Value) <= 0 Then
                            If FixNullInt(rsitem2.Fields("TYPECODE").Value) = 14 Then
                                ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("WIDTH").Value) / 1000)
                            Else
                                ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("WIDTH").Value))
                            End If
                        Else
                            ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("sLENGTH").Value))
                        End If

                        If FixNullInt(rsitem2.Fields("TYPECODE").Value) = 14 Then
                            ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("HEIGHT").Value) / 1000)
                        Else
                            ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("HEIGHT").Value))
                        End If

                        If FixNullInt(rsitem2.Fields("sWIDTH").Value) <= 0 Then
                            If FixNullInt(rsitem2.Fields("TYPECODE").Value) = 14 Then
                                ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("DEPTH").Value) / 1000)
                            Else
                                ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("DEPTH").Value))
                            End If
                        Else
                            ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("sWIDTH").Value))
                        End If

                        ' If the child's own handing code is "L" or "R", the parent's handing text
                        ' is shown instead; any other code, including blank, is shown as it is.
                        ' Example: a child with "R" under a parent with "L" shows "L".
                        Dim myOptHanding As String = s3GBCode.FixNull(rsitem2.Fields("HANDING").Value)
                        Dim myHanding2 As String = ""
                        If myOptHanding = "L" Or myOptHanding = "R" Then
                            myHanding2 = myHanding
                        Else
                            myHanding2 = myOptHanding
                        End If

                        If FixNullInt(rsitem2.Fields("TYPECODE").Value) <> 6 Then
                            ListItem2.SubItems.Add(myHanding2)
                        Else
                            ListItem2.SubItems.Add("")
                        End If
                        ' Child rows leave the spacer, carcass, range and decor end columns blank
                        ' and keep only the decor hand in column 12.
                        ListItem2.SubItems.Add("")
                        ListItem2.SubItems.Add("")
                        ListItem2.SubItems.Add("")
                        ListItem2.SubItems.Add("")
                        ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("DECHAND").Value))
                        ListItem2.SubItems.Add(myTagged)
                        ListItem2.SubItems.Add(rsitem2.Fields("SYSID").Value)
                        ListItem2.SubItems.Add(rsitem2.Fields("DETPROG").Value)
                        ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("TYPECODE").Value))
                        ListItem2.SubItems.Add(s3GBCode.FixNull(rsitem2.Fields("MADEIN").Value))
                        ListItem2.SubItems.Add("--->")
                        ' The Tags sit on the same sub-item indexes as on parent rows, so code
                        ' reading them works for both kinds.
                        ListItem2.SubItems(5).Tag = rsitem2.Fields("sCARCCOL").Value.ToString
                        ListItem2.SubItems(6).Tag = rsitem2.Fields("sRANGEID").Value.ToString
                        ' The font is borrowed from the lblfont2 label so child rows look
                        ' different from parents.
                        ListItem2.Font = lblfont2.Font
                        ' A child takes its parent's group, not one from its own type code, so it
                        ' stays under its parent.
                        ListItem2.Group = ListItem.Group
                        lviewItems.Items.Add(ListItem2)
                        rsitem2.MoveNext()
                    End While
                End If
                ' Closed whether or not any children were found, before the next parent row is
                ' read.
                rsitem2.Close()

                ' ... move to the next record
                rsItems.MoveNext()

            Next


            ' Reselecting by index can land on a different record when rows were added or removed
            ' since the last refresh. An index past the new end throws and is ignored.
            If myTimerRefresh = True Then
                If myItemCounter >= 0 Then
                    'Reselect the selected row on the listview
                    Try
                        lviewItems.Items(myItemCounter).Selected = True
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
        ' Close the recordset
        rsItems.Close()
        ' Lowered after the reselect, so that step still runs with the flag raised; the scroll
        ' restore and CalcAssembledUnits run with it lowered.
        myItemsRefresh = False
        'Return to the correct scroll position
        Try
            ' The old top index is reapplied; if the list is now shorter, the exception is
            ' swallowed and the view keeps its default position.
            If myStartPos > -1 Then lviewItems.TopItem = lviewItems.Items(myStartPos)
        Catch ex As Exception

        End Try

        ' Runs after every rebuild, including one that found no rows, with the list already
        ' filled.
        CalcAssembledUnits()

    End Sub'GetOrderItems

#End Region

End Class
