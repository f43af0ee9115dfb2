' Builds the SQL text for a report from the fields chosen on this form and returns SELECT, FROM,
' WHERE and ORDER BY pieces joined into one string, or an empty string when PopFieldsArray leaves
' no fields. For each field it reads its link rows from agREPORTLINKS. With no parameter rows in
' agREPORTFIELDSPARAM, it gathers the links that lead to the other fields' tables into holdArr;
' with parameter rows, it keeps its whole link list in arrMasterPieces3Final. The chains are then
' merged through AddLinks2, with CROSS JOIN where nothing connects, and parameter rows are copied
' into myConstraintFieldTable and mySelectTable.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result depends on form state as well as on the fields. myFieldsArray is refilled by
    ''' PopFieldsArray, and arrFromTables, arrLinks and arrCurrLinks are cleared and rebuilt. Rows
    ''' are appended to myConstraintFieldTable, mySelectTable and arrParamFormIDs, which this method
    ''' never clears. myWhereString comes from GenerateWhereString just before the pieces are
    ''' joined.
    ''' </summary>
    Public Function GetQuery() As String
        Dim myLink As Link
        Dim myPrintField, myPrintField2 As PrintField
        Dim myFormula As DocFormula
        Dim formula As Field
        Dim iCount, iCount2, iCount3, iCount4, iCount5 As Integer
        Dim rstRecordset As ADODB.Recordset
        Dim strSQL As String
        Dim i, j, c, d, l As Integer
        Dim myFound As Boolean
        Dim arrTempFrom As New ArrayList
        Dim newLink2 As Link
        Dim arrForFields As ArrayList
        Dim arrWhereFields As ArrayList
        Dim newField, newField2, prevField As PrintField
        Dim objField1, objField2 As Field
        Dim val As String
        Dim arrPrintFields As ArrayList
        Dim holdLink, holdLink2 As Link

        ' The pieces start with their keywords so later code can tell an untouched piece by
        ' comparing against exactly "SELECT " or " FROM ", as the FROM-append and column-list
        ' steps do. Changing these literals means changing those comparisons too.
        mySelectString = "SELECT "
        myOrderString = ""
        iCount = 0
        iCount2 = 0
        iCount3 = 0
        iCount4 = 0
        ' One recordset object serves every lookup: it is opened and closed once per field and
        ' once per parameter lookup. Each Open must be followed by its Close before the next Open,
        ' since ADODB refuses to open a recordset that is already open.
        rstRecordset = New ADODB.Recordset
        iCount5 = 0
        l = 0
        myFromString = " FROM "
        ' PopFieldsArray runs before the emptiness test, so the count checked below is that of the
        ' freshly filled list.
        PopFieldsArray()
        Dim myRs As ADODB.Recordset

        ' With no fields the whole build is skipped and the Else branch returns an empty string.
        ' arrFromTables, arrLinks, arrCurrLinks and the constraint tables then keep whatever the
        ' previous call left, because they are only cleared inside this branch.
        If myFieldsArray.Count <> 0 Then
            ' Every formula's Value is reset to "0" and the changed item is written back into
            ' arrFormulae before the query is built.
            For iAloop = 0 To arrFormulae.Count - 1
                myFormula = arrFormulae.Item(iAloop)
                myFormula.Value = "0"
                arrFormulae.Item(iAloop) = myFormula
            Next iAloop

            ' These lists describe the joins of the previous query. Clearing them lets AddLinks2
            ' and the FROM-building loops below start from an empty set of joined tables and
            ' aliases.
            arrFromTables.Clear()
            arrLinks.Clear()
            arrCurrLinks.Clear()

            ' A second recordset, used only for the other field's link rows (myPrintField2) while
            ' rstRecordset stays positioned on the current field's rows. It is opened and closed
            ' inside the inner walk.
            myRs = New ADODB.Recordset
            Dim tempArray3 As New ArrayList
            Dim bTheTables3 As Boolean = False
            Dim holdArr As New ArrayList
            Dim arrMasterPieces3Final As New ArrayList
            Dim arrMasterPieces3 As New ArrayList
            Dim arrHold As New ArrayList
            Dim positionCount As Integer = 0
            Dim bRecordsFound3 As Boolean = False
            Dim reportTables As New ArrayList
            holdLink = New Link
            Dim bTableWasSelected As Boolean = False
            Dim bConstraintFieldFound As Boolean = False
            Dim arrPieces3 As Array
            Dim arrLength As Integer

            ' First pass over fields decides how each one joins. A field with parameter rows gets
            ' its whole link list as one chain. Any other field gets, for each other field, the
            ' run of links that leads from its own table to that field's table. Results go to
            ' holdArr, to arrMasterPieces3Final, or to the field's ParameterToAdd flag.
            For iAloop = 0 To myFieldsArray.Count - 1
                myPrintField = myFieldsArray.Item(iAloop)
                arrPrintFields = New ArrayList
                Dim layerarray As Array
                ' Table names may carry a numeric alias suffix, such as TBL_2. Split returns the
                ' whole name when there is no underscore, so element 0 is always the base name
                ' used in the agREPORTFIELDS lookups.
                layerarray = Split(myPrintField.Table, "_")
                ' Per-field state starts empty here: the constraint flag, the chain gathered for
                ' this field, and its report tables.
                bConstraintFieldFound = False
                arrMasterPieces3 = New ArrayList
                reportTables = New ArrayList

                ' Looks up one parameter row for this field. s3GBCode.GetDouble yields the
                ' SYSREPORTFIELDS value of the agREPORTFIELDS row matching name, table and actual
                ' column, and that value becomes the filter on agREPORTFIELDSPARAM.
                strSQL = "SELECT TOP 1 SYSREPORTFIELDSPARAM FROM agREPORTFIELDSPARAM WHERE SYSREPORTFIELDS=" & s3GBCode.GetDouble("SYSREPORTFIELDS", "agREPORTFIELDS", "sFRFIELD='" & s3GBCode.CheckString(myPrintField.Name) & "' AND sTABLE='" & s3GBCode.CheckString(myPrintField.Table) & "' AND sACTFIELD='" & s3GBCode.CheckString(myPrintField.ActName) & "'", myDad).ToString
                myExec.CommandText = strSQL
                myExec.Connection = myDad.myOleConnection
                ' ExecuteScalar returns Nothing when the query yields no row, so found is Nothing
                ' exactly when the field has no parameter row. That flag then chooses between the
                ' pairwise walk and the parameter-chain branch below.
                Dim found As Object = myExec.ExecuteScalar
                If Not found Is Nothing Then
                    bConstraintFieldFound = True
                End If

                Dim strTableLinksSQL2 As String = ""
                ' Each row pairs a link attached to this field through agREPORTFIELDSDET (Table 1,
                ' Field 1, Link ID 1, Select All 1) with the link its iLINKID points to (Table 2,
                ' Field 2, Link ID 2, Select All 2). The walks below read these rows in order as a
                ' path outwards from the field's table. The filter uses the base table name from
                ' layerarray.
                Dim strTableLinksSQL As String = "SELECT agREPORTLINKS_1.sTABLE AS [Table 2], agREPORTLINKS_1.bSELECTALL AS [Select All 2], agREPORTLINKS.bSELECTALL AS [Select All 1], " & _
                                          "agREPORTLINKS.sTABLE AS [Table 1], agREPORTLINKS_1.SYSREPORTLINKS AS [Link ID 2], agREPORTLINKS.SYSREPORTLINKS AS [Link ID 1],  agREPORTLINKS_1.sACTFIELD AS [Field 2], " & _
                                          "agREPORTLINKS.sACTFIELD AS [Field 1], agREPORTLINKS_1.iLINKID AS [Child ID 2], agREPORTLINKS.iLINKID AS [Child ID 1] FROM agREPORTLINKS INNER JOIN " & _
                                          "agREPORTFIELDSDET ON agREPORTLINKS.SYSREPORTLINKS = agREPORTFIELDSDET.SYSREPORTLINKS INNER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON " & _
                                          "agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS LEFT OUTER JOIN agREPORTFIELDS ON agREPORTFIELDSDET.SYSREPORTFIELDS = " & _
                                          "agREPORTFIELDS.SYSREPORTFIELDS WHERE agREPORTFIELDS.sFRFIELD='" & s3GBCode.CheckString(myPrintField.Name) & "' AND agREPORTFIELDS.sACTFIELD='" & _
                                          s3GBCode.CheckString(myPrintField.ActName) & "' AND " & "agREPORTFIELDS.sTABLE='" & s3GBCode.CheckString(layerarray(0)) & "'"
                ' A keyset cursor is opened so that RecordCount, MoveFirst, Move and
                ' AbsolutePosition are usable. The walks below rewind and jump back to a recorded
                ' row.
                rstRecordset.Open(strTableLinksSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                ' A field with no link rows skips linking entirely. Only its parameter flag is
                ' set, in the Else branch further down.
                If rstRecordset.RecordCount > 0 Then
                    rstRecordset.MoveFirst()
                    ' The field's own link ID comes from whichever side of the first row names its
                    ' base table: Link ID 1 if Table 1 matches, otherwise Link ID 2. The final
                    ' FROM step looks for a joined link whose ID1 equals this iLinkID.
                    If layerarray(0) = rstRecordset.Fields.Item("Table 1").Value Then
                        myPrintField.iLinkID = rstRecordset.Fields.Item("Link ID 1").Value
                    Else
                        myPrintField.iLinkID = rstRecordset.Fields.Item("Link ID 2").Value
                    End If

                    ' No parameter row: try to connect this field to each other field in turn,
                    ' extending one chain (arrMasterPieces3) across all the targets.
                    If bConstraintFieldFound = False Then
                        c = 0
                        positionCount = 0
                        ' c runs over all fields except the current one. The loop also stops once
                        ' the link rows are used up, so fields after that point are not tried.
                        While c < myFieldsArray.Count And rstRecordset.EOF = False
                            If iAloop <> c Then
                                myPrintField2 = myFieldsArray.Item(c)
                                bTableWasSelected = False
                                arrHold = New ArrayList
                                ' Same parameter lookup as above, now for the other field. Fields
                                ' that have parameter rows are joined separately and are never
                                ' targets of this walk.
                                myExecString = "SELECT TOP 1 SYSREPORTFIELDS FROM agREPORTFIELDSPARAM WHERE SYSREPORTFIELDS=" & s3GBCode.GetDouble("SYSREPORTFIELDS", "agREPORTFIELDS", "sFRFIELD='" & s3GBCode.CheckString(myPrintField2.Name) & "' AND sTABLE='" & s3GBCode.CheckString(myPrintField2.Table) & "' AND sACTFIELD='" & s3GBCode.CheckString(myPrintField2.ActName) & "'", myDad).ToString
                                myExec.CommandText = myExecString
                                myExec.Connection = myDad.myOleConnection
                                Dim found2 As Object = myExec.ExecuteScalar

                                If found2 Is Nothing Then
                                    ' Two fields on the same table need no link between them, so
                                    ' the walk below does not run for this pair.
                                    If myPrintField.Table = myPrintField2.Table Then
                                        bTableWasSelected = True
                                    End If
                                    ' Walk A, one link row per pass. The link to extend is the
                                    ' last one gathered for this target (arrHold), else the last
                                    ' one kept for earlier targets (arrMasterPieces3), else a
                                    ' blank Link at the very start. The walk ends when that link's
                                    ' far table (sTable2) is the other field's table, or when the
                                    ' rows run out.
                                    While rstRecordset.EOF = False And bTableWasSelected = False
                                        If arrHold.Count > 0 Then
                                            newLink2 = arrHold(arrHold.Count - 1)
                                        ElseIf arrMasterPieces3.Count > 0 Then
                                            newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                        Else
                                            newLink2 = New Link
                                        End If

                                        If newLink2.sTable2 <> Nothing Then
                                            If myPrintField2.Table = newLink2.sTable2 Then
                                                bTableWasSelected = True
                                            End If
                                        End If

                                        ' The two tests differ: in VB, a String compared with <>
                                        ' Nothing is also False for an empty string, while IsNot
                                        ' Nothing only excludes a null reference.
                                        If newLink2.sTable2 IsNot Nothing Then
                                            ' The last argument given to GetLink is the table the
                                            ' chain has reached so far: the previous link's
                                            ' sTable2, or the field's own table for the first link
                                            ' of the chain.
                                            holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, newLink2.sTable2)
                                        Else
                                            holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, myPrintField.Table)
                                        End If

                                        ' Only a link that did not finish the path is kept and the
                                        ' cursor advanced. Once the target is reached, the current
                                        ' row stays unread so the next target continues from it.
                                        If bTableWasSelected = False Then
                                            arrHold.Add(holdLink)
                                            rstRecordset.MoveNext()
                                        End If
                                        ' At the end of the rows the last gathered link is checked
                                        ' once more. Otherwise the loop test would stop before
                                        ' examining the link added from the final row.
                                        If rstRecordset.EOF Then
                                            If arrHold.Count > 0 Then
                                                newLink2 = arrHold(arrHold.Count - 1)
                                            ElseIf arrMasterPieces3.Count > 0 Then
                                                newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                            Else
                                                newLink2 = New Link
                                            End If

                                            If newLink2.sTable2 <> Nothing Then
                                                If myPrintField2.Table = newLink2.sTable2 Then
                                                    bTableWasSelected = True
                                                End If
                                            End If
                                        End If
                                    End While
                                    ' On success the cursor position is remembered and the
                                    ' gathered links join this field's chain, so the next target
                                    ' starts where this path ended. For example, a path that stops
                                    ' with the cursor on row 3 records positionCount = 3 for any
                                    ' later rewind.
                                    If bTableWasSelected Then
                                        positionCount = rstRecordset.AbsolutePosition
                                        For j = 0 To arrHold.Count - 1
                                            arrMasterPieces3.Add(arrHold.Item(j))
                                        Next j
                                    Else
                                        ' On failure, the walk goes back to the first row and
                                        ' moves positionCount - 1 rows on. With 0 it stays on row 1.
                                        ' With a recorded position of 3 it lands on row 3, because
                                        ' Move counts from the first row.
                                        rstRecordset.MoveFirst()
                                        If rstRecordset.EOF Then
                                        End If
                                        rstRecordset.Move(Math.Max(positionCount - 1, 0))
                                        ' The links from the failed walk are dropped so they are
                                        ' not counted in the next attempt.
                                        arrHold = New ArrayList
                                    End If

                                    ' Walk A did not reach the other field. Walk B decides arrival
                                    ' by the other field's own link rows, or by its base table
                                    ' name if it has none.
                                    If bTableWasSelected = False Then
                                        arrPieces3 = Split(myPrintField2.Table, "_")
                                        strTableLinksSQL2 = "SELECT agREPORTLINKS_1.sTABLE AS [Table 2], agREPORTLINKS_1.bSELECTALL AS [Select All 2], agREPORTLINKS.bSELECTALL AS [Select All 1], " & _
                                                                  "agREPORTLINKS.sTABLE AS [Table 1], agREPORTLINKS_1.SYSREPORTLINKS AS [Link ID 2], agREPORTLINKS.SYSREPORTLINKS AS [Link ID 1],  agREPORTLINKS_1.sACTFIELD AS [Field 2], " & _
                                                                  "agREPORTLINKS.sACTFIELD AS [Field 1], agREPORTLINKS_1.iLINKID AS [Child ID 2], agREPORTLINKS.iLINKID AS [Child ID 1] FROM agREPORTLINKS INNER JOIN " & _
                                                                  "agREPORTFIELDSDET ON agREPORTLINKS.SYSREPORTLINKS = agREPORTFIELDSDET.SYSREPORTLINKS INNER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON " & _
                                                                  "agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS LEFT OUTER JOIN agREPORTFIELDS ON agREPORTFIELDSDET.SYSREPORTFIELDS = " & _
                                                                  "agREPORTFIELDS.SYSREPORTFIELDS WHERE agREPORTFIELDS.sFRFIELD='" & s3GBCode.CheckString(myPrintField2.Name) & "' AND agREPORTFIELDS.sACTFIELD='" & _
                                                                  s3GBCode.CheckString(myPrintField2.ActName) & "' AND " & "agREPORTFIELDS.sTABLE='" & s3GBCode.CheckString(arrPieces3(0)) & "'"
                                        ' myRs holds the other field's link rows. The Close after
                                        ' both sub-branches must run before the next target
                                        ' reopens it.
                                        myRs.Open(strTableLinksSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                                        If myRs.RecordCount > 0 Then
                                            While rstRecordset.EOF = False And bTableWasSelected = False
                                                If arrHold.Count > 0 Then
                                                    newLink2 = arrHold(arrHold.Count - 1)
                                                ElseIf arrMasterPieces3.Count > 0 Then
                                                    newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                                Else
                                                    newLink2 = New Link
                                                End If

                                                ' B1 counts the last gathered link as reaching the
                                                ' other field when one of that field's rows starts
                                                ' or ends at the link's far table through different
                                                ' link IDs. Example: the last link ends at TBL with
                                                ' IDs 4 and 9; a row with Table 2 = TBL and IDs 6
                                                ' and 8 counts, but one with IDs 4 and 8 does not,
                                                ' since Link ID 1 equals ID1. The non-empty sTable1
                                                ' test keeps the blank starting Link from ever
                                                ' matching.
                                                If newLink2.sTable1 <> Nothing Then
                                                    ' myRs is rewound on every step because the inner
                                                    ' scan always reads it to the end.
                                                    myRs.MoveFirst()
                                                    While myRs.EOF = False And bTableWasSelected = False
                                                        If myRs.Fields.Item("Table 2").Value = newLink2.sTable2 Then
                                                            If myRs.Fields.Item("Link ID 1").Value <> newLink2.ID1 And myRs.Fields.Item("Link ID 2").Value <> newLink2.ID2 Then
                                                                bTableWasSelected = True
                                                            End If
                                                        ElseIf myRs.Fields.Item("Table 1").Value = newLink2.sTable2 Then
                                                            If myRs.Fields.Item("Link ID 1").Value <> newLink2.ID2 And myRs.Fields.Item("Link ID 2").Value <> newLink2.ID1 Then
                                                                bTableWasSelected = True
                                                            End If
                                                        End If
                                                        myRs.MoveNext()
                                                    End While
                                                End If

                                                ' Same link building as in walk A: continue from the
                                                ' previous far table, or from the field's own table
                                                ' when the chain is empty.
                                                If newLink2.sTable2 IsNot Nothing Then
                                                    holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, newLink2.sTable2)
                                                Else
                                                    holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, myPrintField.Table)
                                                End If

                                                If bTableWasSelected = False Then
                                                    arrHold.Add(holdLink)
                                                    rstRecordset.MoveNext()
                                                End If

                                                If rstRecordset.EOF Then
                                                    If arrHold.Count > 0 Then
                                                        newLink2 = arrHold(arrHold.Count - 1)
                                                    ElseIf arrMasterPieces3.Count > 0 Then
                                                        newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                                    Else
                                                        newLink2 = New Link
                                                    End If

                                                    If newLink2.sTable1 <> Nothing Then
                                                        myRs.MoveFirst()
                                                        While myRs.EOF = False And bTableWasSelected = False
                                                            If myRs.Fields.Item("Table 2").Value = newLink2.sTable2 Then
                                                                If myRs.Fields.Item("Link ID 1").Value <> newLink2.ID1 And myRs.Fields.Item("Link ID 2").Value <> newLink2.ID2 Then
                                                                    bTableWasSelected = True
                                                                End If
                                                            ElseIf myRs.Fields.Item("Table 1").Value = newLink2.sTable2 Then
                                                                If myRs.Fields.Item("Link ID 1").Value <> newLink2.ID2 And myRs.Fields.Item("Link ID 2").Value <> newLink2.ID1 Then
                                                                    bTableWasSelected = True
                                                                End If
                                                            End If
                                                            myRs.MoveNext()
                                                        End While
                                                    End If
                                                End If
                                            End While
                                            ' Same bookkeeping as after walk A: a reached target
                                            ' records the position and keeps the links, and a miss
                                            ' rewinds to the last recorded row.
                                            If bTableWasSelected Then
                                                positionCount = rstRecordset.AbsolutePosition
                                                For j = 0 To arrHold.Count - 1
                                                    arrMasterPieces3.Add(arrHold.Item(j))
                                                Next j
                                            Else
                                                rstRecordset.MoveFirst()
                                                If rstRecordset.EOF Then
                                                End If
                                                rstRecordset.Move(Math.Max(positionCount - 1, 0))
                                            End If
                                        Else
                                            ' B2: the other field has no link rows of its own. The
                                            ' walk matches walk A except that the target is the
                                            ' other field's base table, the text before its first
                                            ' underscore.
                                            While rstRecordset.EOF = False And bTableWasSelected = False
                                                If arrHold.Count > 0 Then
                                                    newLink2 = arrHold(arrHold.Count - 1)
                                                ElseIf arrMasterPieces3.Count > 0 Then
                                                    newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                                Else
                                                    newLink2 = New Link
                                                End If

                                                If newLink2.sTable2 <> Nothing Then
                                                    If Split(myPrintField2.Table, "_")(0) = newLink2.sTable2 Then
                                                        bTableWasSelected = True
                                                    End If
                                                End If

                                                If newLink2.sTable2 IsNot Nothing Then
                                                    holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, newLink2.sTable2)
                                                Else
                                                    holdLink = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, myPrintField.Table)
                                                End If

                                                If bTableWasSelected = False Then
                                                    arrHold.Add(holdLink)
                                                    rstRecordset.MoveNext()
                                                End If

                                                If rstRecordset.EOF Then
                                                    If arrHold.Count > 0 Then
                                                        newLink2 = arrHold(arrHold.Count - 1)
                                                    ElseIf arrMasterPieces3.Count > 0 Then
                                                        newLink2 = arrMasterPieces3(arrMasterPieces3.Count - 1)
                                                    Else
                                                        newLink2 = New Link
                                                    End If

                                                    If newLink2.sTable2 <> Nothing Then
                                                        If Split(myPrintField2.Table, "_")(0) = newLink2.sTable2 Then
                                                            bTableWasSelected = True
                                                        End If
                                                    End If
                                                End If
                                            End While
                                            If bTableWasSelected Then
                                                positionCount = rstRecordset.AbsolutePosition
                                                For j = 0 To arrHold.Count - 1
                                                    arrMasterPieces3.Add(arrHold.Item(j))
                                                Next j
                                            Else
                                                rstRecordset.MoveFirst()
                                                If rstRecordset.EOF Then
                                                End If
                                                rstRecordset.Move(Math.Max(positionCount - 1, 0))
                                            End If
                                        End If
                                        ' One Close covers both B1 and B2, since myRs was opened
                                        ' before they split.
                                        myRs.Close()
                                    End If
                                End If
                            End If

                            c = c + 1

                        End While
                        ' Only a field that gathered at least one link adds a chain. A field that
                        ' shares its table with every other non-parameter field, or reaches none
                        ' of them, adds nothing to holdArr.
                        If arrMasterPieces3.Count > 0 Then
                            holdArr.Add(arrMasterPieces3)
                        End If
                    Else
                        ' With parameter rows the field is flagged as a parameter chain and all
                        ' its link rows become one chain. Each link continues from the far table
                        ' of the link built before it. Such chains are joined later through
                        ' AddLinks2 with the third argument True.
                        myPrintField.blnParameterChain = True
                        Dim tempArr As New ArrayList

                        rstRecordset.MoveFirst()
                        ' The first link starts from the field's own table. Each later GetLink is
                        ' given the sTable2 of the link just built, so rows A→B then B→C are
                        ' chained through B.
                        Dim newLink3 As Link = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, myPrintField.Table)
                        tempArr.Add(newLink3)
                        rstRecordset.MoveNext()
                        While rstRecordset.EOF = False
                            Dim newLink4 As Link = GetLink(rstRecordset.Fields.Item("Table 1").Value, rstRecordset.Fields.Item("Field 1").Value, rstRecordset.Fields.Item("Table 2").Value, rstRecordset.Fields.Item("Field 2").Value, rstRecordset.Fields.Item("Select All 1").Value, rstRecordset.Fields.Item("Select All 2").Value, rstRecordset.Fields.Item("Link ID 1").Value, rstRecordset.Fields.Item("Link ID 2").Value, myPrintField.Name, newLink3.sTable2)
                            tempArr.Add(newLink4)
                            newLink3 = newLink4
                            rstRecordset.MoveNext()
                        End While
                        arrMasterPieces3Final.Add(tempArr)
                    End If
                Else
                    ' No link rows but parameter rows: the field's table is added on its own
                    ' later, in the ParameterToAdd branch of the final field loop. Fields with
                    ' neither get no flag.
                    If bConstraintFieldFound = True Then
                        myPrintField.ParameterToAdd = True
                    End If
                End If
                ' Closed on every path so the next field's Open finds the recordset closed.
                rstRecordset.Close()
                ' The updated iLinkID, blnParameterChain and ParameterToAdd are stored back into
                ' myFieldsArray, which the later loops read.
                myFieldsArray.Item(iAloop) = myPrintField
            Next

            Dim bConstraintIDFound As Boolean = False
            Dim bTwoFound As Boolean = False
            Dim sFromString2, sTableNames1, sTableNames2 As String
            sFromString2 = ""
            sTableNames1 = ""
            sTableNames2 = ""
            Dim iNumTables1, iNumTables2 As Integer
            iNumTables1 = 0
            iNumTables2 = 0
            Dim newLink, oldLink As New Link
            bTheTables3 = False
            Dim bOneFound As Boolean = False
            Dim bjoinfound As Boolean = False
            Dim bIsDate As Boolean = False
            Dim arrFromTables1 As ArrayList = New ArrayList
            Dim arrFromTables2 As ArrayList = New ArrayList
            Dim holdLink1 As New Link
            Dim bLinkWasFound As Boolean = False

            ' Chains are ordered by the two comparers before merging, and the second sort sets the
            ' final order. The first chain after sorting starts the joins and is passed to
            ' AddLinks2 with no link to attach to.
            holdArr.Sort(New LinkIDComparer)
            holdArr.Sort(New LinkTableComparer)
            If holdArr.Count > 0 Then
                AddLinks2(holdArr.Item(0), Nothing, False)
                holdArr.RemoveAt(0)
            End If

            Dim bLinkAdded As Boolean = False
            bLinkWasFound = False
            Dim bYes As Boolean = False
            Dim bLinkHasMoved As Boolean = False
            Dim link1 As New Link
            iAloop = 0


            ' Merge loop: scan the remaining chains for one that connects to the links in
            ' arrCurrLinks. Whenever one is merged, the scan restarts at index 0, since iAloop =
            ' -1 plus the increment gives 0, because new links may connect chains skipped earlier.
            ' The loop ends when holdArr is empty.
            While iAloop < holdArr.Count
                Dim arrMasterPieces2 As ArrayList = holdArr.Item(iAloop)
                ' First pass (bYes False): a chain connects when any of its links shares a link
                ' ID, in either position, with a joined link. That joined link becomes the attach
                ' point link1.
                If bYes = False Then
                    i = 0
                    While i < arrMasterPieces2.Count And bLinkWasFound = False
                        Dim linkHold1 As Link = arrMasterPieces2.Item(i)
                        j = 0
                        While j < arrCurrLinks.Count And bLinkWasFound = False
                            Dim linkHold2 As Link = arrCurrLinks.Item(j)
                            ' Example: a chain link with IDs 3 and 7 connects to a joined link
                            ' with IDs 7 and 12, because its ID2 equals the joined ID1.
                            If linkHold1.ID1 = linkHold2.ID1 Or linkHold1.ID1 = linkHold2.ID2 Or linkHold1.ID2 = linkHold2.ID1 Or linkHold1.ID2 = linkHold2.ID2 Then
                                link1 = linkHold2
                                bLinkWasFound = True
                            End If
                            j = j + 1
                        End While
                        i = i + 1
                    End While
                Else
                    ' Second pass (bYes True) runs only after a full first pass found nothing. The
                    ' chain's links are read from the last one backwards and match when their far
                    ' table equals the base name of either table of a joined link, so TBL matches
                    ' TBL_2. link1 ends as the last joined link that matched for that chain link.
                    i = 0
                    While i < arrMasterPieces2.Count And bLinkHasMoved = False
                        Dim linkHold1 As Link = arrMasterPieces2.Item(arrMasterPieces2.Count - 1 - i)
                        j = 0
                        While j < arrCurrLinks.Count And bLinkWasFound = False
                            Dim linkHold2 As Link = arrCurrLinks.Item(j)
                            If linkHold1.sTable2 = Split(linkHold2.sTable1, "_")(0) Or linkHold1.sTable2 = Split(linkHold2.sTable2, "_")(0) Then
                                link1 = linkHold2
                                bLinkHasMoved = True
                            End If
                            j = j + 1
                        End While
                        i = i + 1
                    End While
                End If

                ' A match removes the chain, merges it at link1 and clears both pass flags, so the
                ' next scan starts in first-pass mode from index 0.
                If bLinkWasFound Or bLinkHasMoved Then
                    holdArr.RemoveAt(iAloop)

                    AddLinks2(arrMasterPieces2, link1, False)
                    bLinkWasFound = False
                    bLinkHasMoved = False
                    bYes = False
                    iAloop = -1
                Else
                    ' The mode changes only after the last chain has failed. The first such
                    ' failure switches to the table-name pass; a failure in that pass as well
                    ' removes the last chain and writes it as a CROSS JOIN.
                    If iAloop = holdArr.Count - 1 Then
                        If bYes = False Then
                            bYes = True
                        Else
                            holdArr.RemoveAt(iAloop)
                            ' Each of the chain's two tables is aliased as its name plus the count
                            ' of distinct link IDs among joined links that use that table on
                            ' either side. Example: one joined link with sTable1 = TBL and ID1 =
                            ' 5, and one with sTable2 = TBL and ID2 = 8, give {5, 8} and the alias
                            ' TBL_2. With no such links the name stays bare.
                            arrFromTables1 = New ArrayList
                            arrFromTables2 = New ArrayList
                            myFromString = myFromString & " CROSS JOIN "
                            newLink = arrMasterPieces2.Item(0)
                            sTableNames1 = newLink.sTable1
                            sTableNames2 = newLink.sTable2

                            For i = 0 To arrCurrLinks.Count - 1
                                newLink2 = arrCurrLinks.Item(i)
                                If newLink2.sTable1 = newLink.sTable1 Then
                                    j = 0
                                    bTwoFound = False
                                    While j < arrFromTables1.Count And bTwoFound = False
                                        If arrFromTables1.Item(j) = newLink2.ID1 Then
                                            bTwoFound = True
                                        End If
                                        j = j + 1
                                    End While
                                    If bTwoFound = False Then
                                        arrFromTables1.Add(newLink2.ID1)
                                    End If
                                End If

                                If newLink2.sTable2 = newLink.sTable1 Then
                                    j = 0
                                    bTwoFound = False
                                    While j < arrFromTables1.Count And bTwoFound = False
                                        If arrFromTables1.Item(j) = newLink2.ID2 Then
                                            bTwoFound = True
                                        End If
                                        j = j + 1
                                    End While
                                    If bTwoFound = False Then
                                        arrFromTables1.Add(newLink2.ID2)
                                    End If
                                End If
                            Next i
                            If arrFromTables1.Count <> 0 Then
                                sTableNames1 = sTableNames1 & "_" & arrFromTables1.Count.ToString
                            End If
                            arrFromTables.Add(sTableNames1)

                            For i = 0 To arrCurrLinks.Count - 1
                                newLink2 = arrCurrLinks.Item(i)
                                If newLink2.sTable1 = newLink.sTable2 Then
                                    j = 0
                                    bTwoFound = False
                                    While j < arrFromTables2.Count And bTwoFound = False
                                        If arrFromTables2.Item(j) = newLink2.ID1 Then
                                            bTwoFound = True
                                        End If
                                        j = j + 1
                                    End While
                                    If bTwoFound = False Then
                                        arrFromTables2.Add(newLink2.ID1)
                                    End If
                                End If

                                If newLink2.sTable2 = newLink.sTable2 Then
                                    j = 0
                                    bTwoFound = False
                                    While j < arrFromTables2.Count And bTwoFound = False
                                        If arrFromTables2.Item(j) = newLink2.ID2 Then
                                            bTwoFound = True
                                        End If
                                        j = j + 1
                                    End While
                                    If bTwoFound = False Then
                                        arrFromTables2.Add(newLink2.ID2)
                                    End If
                                End If
                            Next i

                            If arrFromTables2.Count <> 0 Then
                                sTableNames2 = sTableNames2 & "_" & arrFromTables2.Count.ToString
                            End If
                            arrFromTables.Add(sTableNames2)

                            ' The join type follows the two select-all flags: both set gives FULL
                            ' OUTER, only the first LEFT OUTER, only the second RIGHT OUTER, and
                            ' neither INNER.
                            If newLink.bSelectAll1 = True Then
                                If newLink.bSelectAll2 = True Then
                                    sFromString2 = " FULL OUTER JOIN "
                                Else
                                    sFromString2 = " LEFT OUTER JOIN "
                                End If
                            Else
                                If newLink.bSelectAll2 = True Then
                                    sFromString2 = " RIGHT OUTER JOIN "
                                Else
                                    sFromString2 = " INNER JOIN "
                                End If
                            End If

                            newLink.sTable1 = sTableNames1
                            newLink.sTable2 = sTableNames2
                            ' The chain's first link is written as " CROSS JOIN Base1 AS Alias1
                            ' <join> Base2 AS Alias2 ON Alias2.Field2=Alias1.Field1". Both aliases
                            ' were already added to arrFromTables above.
                            myFromString = myFromString & Split(newLink.sTable1, "_")(0) & " AS " & sTableNames1 & sFromString2 & Split(newLink.sTable2, "_")(0) & " AS " & sTableNames2 & " ON " & sTableNames2 & "." & newLink.sField2 & "=" & newLink.sTable1 & "." & newLink.sField1
                            bLinkWasFound = False
                            bLinkHasMoved = False
                            bYes = False
                        End If
                        ' Set after both the mode switch and the CROSS JOIN, so the scan restarts
                        ' from index 0 after the increment below.
                        iAloop = -1
                    End If
                End If
                iAloop = iAloop + 1
            End While

            ' Parameter chains are joined after all ordinary chains. For each non-empty chain, the
            ' parameter rows of its first link's field and table are loaded first, and then
            ' AddLinks2 adds the chain with the third argument True.
            For iAloop = 0 To arrMasterPieces3Final.Count - 1
                If arrMasterPieces3Final.Item(iAloop).count > 0 Then
                    Dim chainLink As Link = arrMasterPieces3Final.Item(iAloop)(0)
                    ' arrConstraintIDs is replaced for each chain, so after the loop it holds only
                    ' the formula IDs of the last non-empty chain that had parameter rows.
                    arrConstraintIDs = New ArrayList
                    mySQLString = "SELECT * FROM agREPORTFIELDSPARAM WHERE SYSREPORTFIELDS=" & s3GBCode.GetDouble("SYSREPORTFIELDS", "agREPORTFIELDS", "sFRFIELD='" & s3GBCode.CheckString(chainLink.sFrField) & "' AND sTABLE='" & s3GBCode.CheckString(chainLink.sTable1) & "'", myDad).ToString
                    rstRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If rstRecordset.RecordCount > 0 Then
                        bConstraintFieldFound = True

                        rstRecordset.MoveFirst()
                        While rstRecordset.EOF = False
                            Dim cID As Integer = 0
                            If myConstraintFieldTable.Rows.Count > 0 Then
                                ' Formula IDs continue from the last row of
                                ' myConstraintFieldTable. If that row's Formula ID is 4, the new
                                ' row gets 5; an empty table starts at 0. Each new row is appended
                                ' at the end, so the IDs keep rising within this run.
                                cID = myConstraintFieldTable.Rows(myConstraintFieldTable.Rows.Count - 1).Item("Formula ID") + 1
                            End If
                            arrConstraintIDs.Add(cID)
                            Dim newConstraintFieldRow As DataRow = myConstraintFieldTable.NewRow
                            Dim newSelectRow As DataRow = mySelectTable.NewRow
                            newConstraintFieldRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value
                            newConstraintFieldRow.Item("Formula ID") = cID
                            ' The row names the field only when the parameter's sTABLENAME equals
                            ' the chain's field name. Otherwise Field is left empty, and Table
                            ' takes sTABLENAME.
                            If chainLink.sFrField = rstRecordset.Fields.Item("sTABLENAME").Value Then
                                newConstraintFieldRow.Item("Field") = chainLink.sFrField
                            Else
                                newConstraintFieldRow.Item("Field") = ""
                            End If
                            newConstraintFieldRow.Item("Act Field") = rstRecordset.Fields.Item("sCOLUMNNAME").Value
                            newConstraintFieldRow.Item("Table") = rstRecordset.Fields.Item("sTABLENAME").Value
                            newConstraintFieldRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value

                            ' The matching mySelectTable row carries the operation and value under
                            ' the same Formula ID, which ties the two tables together.
                            ' arrParamFormIDs also records that ID.
                            newSelectRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value
                            newSelectRow.Item("Value") = rstRecordset.Fields.Item("sVALUE").Value
                            newSelectRow.Item("Formula ID") = cID
                            newSelectRow.Item("Subject Field") = ""
                            myConstraintFieldTable.Rows.Add(newConstraintFieldRow)
                            mySelectTable.Rows.Add(newSelectRow)

                            arrParamFormIDs.Add(cID)
                            rstRecordset.MoveNext()
                        End While

                    End If
                    rstRecordset.Close()
                    ' The chain is added only after its parameter rows exist, with no attach link.
                    AddLinks2(arrMasterPieces3Final.Item(iAloop), Nothing, True)
                End If
            Next

            Dim k As Integer
            Dim found3 As Boolean = False
            Dim positionCount2 As Integer = 0
            Dim positionCount3 As Integer = 0
            Dim prevLink As Link
            Dim holdRow As DataRow
            Dim sTemp222, strOrderBy, newStrOrderBy As String

            ' Final pass over fields: decide which table alias each field is selected from, and
            ' add tables not yet in the FROM clause.
            For iAloop = 0 To myFieldsArray.Count - 1

                myPrintField = myFieldsArray.Item(iAloop)

                ' Parameter-only fields (no link rows) get their own numbered table instance and
                ' their parameter rows.
                If myPrintField.ParameterToAdd = True Then

                    positionCount2 = 0

                    'Number the table when it is already part of the FROM clause
                    Dim strCmpTable As String = myPrintField.Table
                    ' Example: arrFromTables holds TBL_1 and TBL_3, so two entries share the base
                    ' TBL and the field's table becomes TBL_2. With no match it stays bare.
                    For positionCount3 = 0 To arrFromTables.Count - 1
                        If Split(arrFromTables.Item(positionCount3), "_")(0) = strCmpTable Then
                            positionCount2 = positionCount2 + 1
                        End If
                    Next
                    If positionCount2 >= 1 Then
                        strCmpTable = strCmpTable & "_" & positionCount2.ToString
                    End If
                    myPrintField.Table = strCmpTable
                    ' The table becomes the first FROM item if nothing has been joined yet,
                    ' otherwise a CROSS JOIN. Either way it is aliased, so the SELECT can use
                    ' myPrintField.Table.
                    If myFromString = " FROM " Then
                        myFromString = myFromString & Split(myPrintField.Table, "_")(0) & " AS " & myPrintField.Table
                    Else
                        myFromString = myFromString & " CROSS JOIN " & Split(myPrintField.Table, "_")(0) & " AS " & myPrintField.Table
                    End If
                    arrFromTables.Add(myPrintField.Table)
                    bTwoFound = False
                    positionCount3 = 0
                    ' Constraint rows already made for this field name are pointed at the new
                    ' alias.
                    For positionCount3 = 0 To myConstraintFieldTable.Rows.Count - 1
                        holdRow = myConstraintFieldTable.Rows.Item(positionCount3)
                        If holdRow.Item("Field") = myPrintField.Name Then
                            holdRow.Item("Table") = myPrintField.Table
                        End If
                    Next

                    ' Same loading of parameter rows as for parameter chains, except that each
                    ' row's Table is the field's alias and the lookup uses the base name.
                    ' arrConstraintIDs is left unchanged here.
                    mySQLString = "SELECT * FROM agREPORTFIELDSPARAM WHERE SYSREPORTFIELDS=" & s3GBCode.GetDouble("SYSREPORTFIELDS", "agREPORTFIELDS", "sFRFIELD='" & s3GBCode.CheckString(myPrintField.Name) & "' AND sTABLE='" & s3GBCode.CheckString(Split(myPrintField.Table, "_")(0)) & "'", myDad).ToString
                    rstRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If rstRecordset.RecordCount > 0 Then
                        bConstraintFieldFound = True

                        rstRecordset.MoveFirst()
                        While rstRecordset.EOF = False
                            Dim cID As Integer = 0
                            If myConstraintFieldTable.Rows.Count > 0 Then
                                cID = myConstraintFieldTable.Rows(myConstraintFieldTable.Rows.Count - 1).Item("Formula ID") + 1
                            End If
                            Dim newConstraintFieldRow As DataRow = myConstraintFieldTable.NewRow
                            Dim newSelectRow As DataRow = mySelectTable.NewRow
                            newConstraintFieldRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value
                            newConstraintFieldRow.Item("Formula ID") = cID
                            If myPrintField.Name = rstRecordset.Fields.Item("sTABLENAME").Value Then
                                newConstraintFieldRow.Item("Field") = myPrintField.Name
                            Else
                                newConstraintFieldRow.Item("Field") = ""
                            End If
                            newConstraintFieldRow.Item("Act Field") = rstRecordset.Fields.Item("sCOLUMNNAME").Value
                            newConstraintFieldRow.Item("Table") = myPrintField.Table
                            newConstraintFieldRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value

                            newSelectRow.Item("Operation") = rstRecordset.Fields.Item("sOPERATION").Value
                            newSelectRow.Item("Value") = rstRecordset.Fields.Item("sVALUE").Value
                            newSelectRow.Item("Formula ID") = cID
                            newSelectRow.Item("Subject Field") = ""
                            myConstraintFieldTable.Rows.Add(newConstraintFieldRow)
                            mySelectTable.Rows.Add(newSelectRow)

                            arrParamFormIDs.Add(cID)
                            rstRecordset.MoveNext()
                        End While

                    End If
                    rstRecordset.Close()

                Else
                    ' Ordinary fields take their alias from the joined link whose ID1 equals the
                    ' iLinkID found in the first pass; the first such link in arrCurrLinks wins.
                    positionCount2 = 0

                    bjoinfound = False

                    While positionCount2 < arrCurrLinks.Count And bjoinfound = False
                        newLink2 = arrCurrLinks.Item(positionCount2)
                        If newLink2.ID1 = myPrintField.iLinkID Then
                            myPrintField.Table = newLink2.sTable1
                            bjoinfound = True
                        End If
                        positionCount2 = positionCount2 + 1
                    End While

                    ' A field with no matching joined link is selected from its bare table, which
                    ' is added to FROM once. The check is an exact match against arrFromTables, so
                    ' an aliased entry such as TBL_1 does not count as TBL.
                    If bjoinfound = False Then
                        bTwoFound = False
                        i = 0
                        While i < arrFromTables.Count And bTwoFound = False
                            If arrFromTables.Item(i) = myPrintField.Table Then
                                bTwoFound = True
                            End If
                            i = i + 1
                        End While

                        If bTwoFound = False Then
                            If myFromString = " FROM " Then
                                myFromString = myFromString & myPrintField.Table
                            Else
                                myFromString = myFromString & " CROSS JOIN " & myPrintField.Table
                            End If
                            arrFromTables.Add(myPrintField.Table)
                        End If
                    End If
                End If

                ' The alias is stored back so the column list below uses it.
                myFieldsArray.Item(iAloop) = myPrintField

            Next

            ' Fields whose Table ended empty are left out of the column list. Every column but the
            ' first is preceded by a comma.
            For iAloop = 0 To myFieldsArray.Count - 1
                myPrintField = myFieldsArray.Item(iAloop)
                If myPrintField.Table <> "" Then
                    If mySelectString = "SELECT " Then
                        'The corresponding field is printed in the required table
                        mySelectString = mySelectString & myPrintField.Table & "." & myPrintField.ActName & " AS [" & s3GBCode.CheckString(myPrintField.Name) & "] "
                    Else
                        mySelectString = mySelectString & ", " & myPrintField.Table & "." & myPrintField.ActName & " AS [" & s3GBCode.CheckString(myPrintField.Name) & "] "
                    End If
                End If
            Next

            Dim arrFields As ArrayList = New ArrayList
            For iAloop = 0 To arrFields.Count - 1
                formula = arrFields.Item(iAloop)

                If iAloop = 0 Then
                    myOrderString = " ORDER BY "
                End If

                Dim ordertype As String
                If formula.Name = "Ascending" Then
                    ordertype = "ASC"
                Else
                    ordertype = "DESC"
                End If

                myOrderString = myOrderString & " " & formula.Table & "." & formula.ActName & " " & ordertype


                If iAloop <> arrFields.Count - 1 Then
                    myOrderString = myOrderString & ", "
                End If

            Next iAloop


            'creates the "where" part of the query
            GenerateWhereString()

            ' The pieces are joined with no separator. The column list ends with a space and the
            ' FROM text begins with one, and myOrderString stays empty unless an ORDER BY clause
            ' was built.
            GetQuery = mySelectString & myFromString & myWhereString & myOrderString

        Else
            ' Callers get an empty string rather than a bare SELECT keyword.
            GetQuery = ""

        End If

    End Function

End Class
