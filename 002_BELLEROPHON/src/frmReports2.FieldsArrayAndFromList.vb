' Collects the data fields a report layout depends on and assembles the FROM clause joins for its
' query, working on form state shared across the partial class. PopFieldsArray rebuilds
' myFieldsArray from group fields, control and table-cell bindings, panels, report totals,
' constraint rows, formula fields and subreport parameter fields, passing several of these sources
' through AddFieldToFieldsArray so repeated fields are stored once. AddTableToFromList extends
' myFromString one join at a time. It records joined aliases in arrFromTables, applied links in
' arrCurrLinks and links that cannot attach yet in arrLinks. GetLink builds a Link oriented so its
' first table is the one the previous link ended on.
Imports System.Data.OleDb
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress
Imports DevExpress.XtraCharts

Partial Public Class frmReports2
	Inherits System.Windows.Forms.Form

#Region " Variables - Report Totals "
#End Region

#Region " Subs - Populate FieldsArray "
    ''' <summary>
    ''' Rebuilds myFieldsArray from scratch on every call. Any exception stops the scan and leaves
    ''' whatever fields were gathered up to that point.
    ''' </summary>
    Private Sub PopFieldsArray()

        Try
            ' Clearing first means repeated calls do not accumulate stale fields from an earlier
            ' layout.
            myFieldsArray.Clear()

#Region " Variables - Report Total "
            Dim thisReportTotal As ReportTotal
#End Region
#Region " Variables - FormulaField " 
            Dim thisFormField As FormulaField
#End Region
#Region " Variables - ugh "
            Dim iBand As Integer
            Dim I As Integer
            Dim J As Integer
            Dim K As Integer
            Dim oBands As DevExpress.XtraReports.UI.BandCollection
            Dim oBand As DevExpress.XtraReports.UI.Band
            Dim myArray As System.Array, myArray2 As System.Array
            Dim inFieldsArray As Boolean
            Dim sTable As String
            Dim grpField As GroupField
            Dim sNewTable As String
            Dim aField As PrintField, PrintFld As PrintField
            Dim oTable As DevExpress.XtraReports.UI.XRTable
            Dim oRow As DevExpress.XtraReports.UI.XRTableRow
            Dim bCell As DevExpress.XtraReports.UI.XRTableCell
            Dim oPanel As DevExpress.XtraReports.UI.XRPanel
            Dim rTotal As RunningTotal
            Dim constraintRow As DataRow
            Dim currSub As mySubreport
            Dim calcFld As DevExpress.XtraReports.UI.CalculatedField
            Dim myParam As Parameter

#End Region

            iBand = 0
            I = 0
            J = 0
            K = 0

            oBands = myReport.Bands
            For iAloop = 0 To oBands.Count - 1
                oBand = oBands.Item(iAloop)
                ' Only group header bands carry GroupFields. Every band type still falls through
                ' to the control scan below.
                If TypeOf oBand Is GroupHeaderBand Then
                    For I = 0 To DirectCast(oBand, GroupHeaderBand).GroupFields.Count - 1
                        grpField = DirectCast(oBand, GroupHeaderBand).GroupFields.Item(I)

                        ' Group field names are dot-separated paths. Only paths whose first
                        ' segment is "Relation Fields" are taken; their last segment is the column
                        ' name.
                        sTable = grpField.FieldName
                        myArray2 = Split(sTable, ".")
                        inFieldsArray = False
                        myArray = sTable.Split(CChar("."))
                        If myArray(0) = "Relation Fields" Then
                            ' Mid is 1-based, so this keeps the second path segment from its tenth
                            ' character on, dropping the first nine characters. The rest must name
                            ' a table in myReportSet, or the lookups below throw and end the whole
                            ' scan.
                            sNewTable = Mid(myArray(1), 10)

                            ' The duplicate test here compares the full Table string and both the
                            ' column caption and column name. It does not use the
                            ' prefix-before-underscore rule of AddFieldToFieldsArray.
                            For J = 0 To myFieldsArray.Count - 1
                                PrintFld = CType(myFieldsArray.Item(J), PrintField)
                                If PrintFld.Table = sNewTable And PrintFld.ActName = myReportSet.Tables(sNewTable).Columns(myArray(myArray.Length - 1).ToString).Caption And PrintFld.Name = myReportSet.Tables(sNewTable).Columns(myArray(myArray.Length - 1).ToString).ColumnName Then
                                    inFieldsArray = True
                                End If
                            Next
                            If Not inFieldsArray Then
                                aField = New PrintField()
                                aField.ActName = myReportSet.Tables(sNewTable).Columns(myArray(myArray.Length - 1).ToString).Caption
                                aField.Name = myReportSet.Tables(sNewTable).Columns(myArray(myArray.Length - 1).ToString).ColumnName
                                aField.Table = sNewTable
                                myFieldsArray.Add(aField)
                            End If
                        End If
                    Next
                End If
                For J = 0 To oBand.Controls.Count - 1
                    ' Only these control types are bound directly. XRTable and XRPanel are handled
                    ' separately below because their bindings sit on child cells or nested
                    ' controls.
                    If TypeOf oBand.Controls(J) Is XRLabel Or _
                    TypeOf oBand.Controls(J) Is XRBarCode Or _
                    TypeOf oBand.Controls(J) Is XRCheckBox Or _
                    TypeOf oBand.Controls(J) Is XRPictureBox Or _
                    TypeOf oBand.Controls(J) Is XRRichText Or _
                    TypeOf oBand.Controls(J) Is XRZipCode Or _
                    TypeOf oBand.Controls(J) Is XRChart Then
                        PopBindings(oBand.Controls(J).DataBindings)
                    End If

                    If TypeOf oBand.Controls(J) Is XRTable Then
                        ' A table's own bindings are not read; each cell of each row is passed to
                        ' PopBindings instead.
                        oTable = oBand.Controls(J)
                        'Loop through rows
                        For I = 0 To oTable.Rows.Count - 1
                            'set variable for a row on the oTable.Rows(I)
                            oRow = oTable.Rows(I)
                            'loop through cells
                            For K = 0 To oRow.Cells.Count - 1
                                'set variable for a cell with in the control
                                bCell = oRow.Cells(K)
                                PopBindings(bCell.DataBindings)
                            Next
                        Next
                    End If

                    If TypeOf oBand.Controls(J) Is XRPanel Then
                        oPanel = oBand.Controls(J)
                        ' Panels can nest controls, so their bindings are gathered by
                        ' PopPanelBindings rather than inline.
                        PopPanelBindings(oPanel)
                    End If
                Next
            Next

            For iAloop = 0 To Me.arrReportTotals.Count - 1
                thisReportTotal = Me.arrReportTotals.Item(iAloop)
                rTotal = thisReportTotal.rTotal
                ' An iFieldID of zero marks a total with no underlying field, so nothing is added
                ' for it.
                If rTotal.iFieldID <> 0 Then
                    AddFieldToFieldsArray(rTotal.Field, rTotal.Table, rTotal.FrField)
                End If
            Next

            For iAloop = 0 To myConstraintFieldTable.Rows.Count - 1
                constraintRow = myConstraintFieldTable.Rows(iAloop)
                ' Constraint rows with an empty Field column are skipped. The "Act Field", "Table"
                ' and "Field" columns map to display name, table and field name.
                If constraintRow.Item("Field") <> "" Then
                    AddFieldToFieldsArray(constraintRow.Item("Act Field"), constraintRow.Item("Table"), constraintRow.Item("Field"))
                End If
            Next

            For iAloop = 0 To arrFormulaFields.Count - 1
                thisFormField = arrFormulaFields.Item(iAloop)
                ' Every formula field contributes its source field unconditionally, with no empty
                ' check.
                AddFieldToFieldsArray(thisFormField.fField.ActName, thisFormField.fField.Table, thisFormField.fField.Name)
            Next

            For iAloop = 0 To Me.arrSubReports.Count - 1
                currSub = Me.arrSubReports.Item(iAloop)
                For I = 0 To currSub.ReportSource.CalculatedFields.Count - 1
                    calcFld = currSub.ReportSource.CalculatedFields.Item(I)
                    ' A calculated field counts as a parameter only when the text before the first
                    ' comma of its DisplayName is exactly "Parameter". The whole DisplayName is
                    ' then passed to GetParameter to resolve its table and fields.
                    If Split(calcFld.DisplayName, ",")(0) = "Parameter" Then
                        myParam = GetParameter(calcFld.DisplayName)
                        AddFieldToFieldsArray(myParam.sActField, myParam.sTable, myParam.sFrField)
                    End If
                Next
            Next

        Catch ex As Exception
            ' The error is shown to the user and swallowed, so callers continue with a possibly
            ' partial myFieldsArray.
            cMsgBoxOK("OK", "There was an error populating the fields.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a PrintField unless an equal one exists. bAdd means an equal entry was found, not
    ''' that something was added.
    ''' </summary>
    Private Sub AddFieldToFieldsArray(ByVal sActField As String, ByVal sTable As String, ByVal sName As String)
        Dim bAdd As Boolean = False
        Dim pFld As PrintField
        Dim J As Integer = 0

        ' A linear scan that stops at the first match, so the cost grows with the list length.
        While J < Me.myFieldsArray.Count And Not bAdd
            pFld = CType(myFieldsArray.Item(J), PrintField)
            ' The stored table is compared only up to its first underscore. For example, an entry
            ' with Table "Orders_1" matches sTable "Orders", letting aliased copies count as the
            ' same field.
            If pFld.ActName = sActField And Split(pFld.Table, "_")(0) = sTable And pFld.Name = sName Then
                bAdd = True
            End If
            J = J + 1
        End While
        If Not bAdd Then
            Dim aField As New PrintField()
            aField.Name = sName
            aField.ActName = sActField
            aField.Table = sTable
            Me.myFieldsArray.Add(aField)

        End If

    End Sub
#End Region

#Region " Subs - Add Table To From List "
    ''' <summary>
    ''' Adds one join between sTable1 and sTable2 to myFromString. It returns the alias used for
    ''' sTable1, or an empty string when an equivalent link with the same select-all flags is
    ''' already applied. Select1 and Select2 choose the outer-join side. sFrField keys the database
    ''' lookup that finds which existing alias a join should attach to.
    ''' </summary>
    Private Function AddTableToFromList(ByVal sTable1 As String, ByVal sTable2 As String, ByVal blnGenAdd As Boolean, ByVal Select1 As Boolean, ByVal Select2 As Boolean, ByVal lField1 As String, ByVal lField2 As String, ByVal iLinkID1 As Long, ByVal iLinkID2 As Long, ByVal iChildID1 As Long, ByVal iChildID2 As Long, ByVal sTableOrig As String, ByVal sFrField As String) As String
        Dim blnAdded As Boolean
        Dim theLink As Link
        Dim iLoop As Integer

        Dim iJ As Integer
        Dim sNewTable1 As String = sTable1
        Dim sNewTable2 As String = sTable2
        Dim sLField1 As String = lField1
        Dim sLField2 As String = lField2
        Dim sTmpTable1 As String = sTable1
        Dim sTmpTable2 As String = sTable2
        Dim bGenAdd As Boolean = True
        Dim sJoin1 As String
        Dim sJoin2 As String
        ' Each applied link is compared by base table name, the part before the first underscore,
        ' since joined tables may carry numeric alias suffixes.
        For iLoop = 0 To Me.arrCurrLinks.Count - 1
            theLink = Me.arrCurrLinks.Item(iLoop)
            Dim arrLinkTables1 As System.Array
            Dim arrLinkTables2 As System.Array
            arrLinkTables1 = Split(theLink.sTable1, "_")
            arrLinkTables2 = Split(theLink.sTable2, "_")
            If arrLinkTables1(0) = sTable1 Then
                ' The same first table already appears in a link to a different table, so sTable1
                ' needs a new alias numbered one past that link's suffix.
                If arrLinkTables2(0) <> sTable2 Then
                    Dim iCount As Integer
                    Dim tmpArray As System.Array

                    tmpArray = Split(theLink.sTable1, "_")
                    If tmpArray.Length > 1 Then
                        ' For example, an existing link on "Orders_2" gives iCount 3 and the alias
                        ' "Orders_3", while an unsuffixed "Orders" gives "Orders_1". If several
                        ' links match, the last one scanned decides the number.
                        iCount = tmpArray(1) + 1
                        sNewTable1 = sTable1 & "_" & iCount.ToString
                    Else
                        sNewTable1 = sTable1 & "_1"
                    End If
                    ' When the matching link comes from the same source link ID, the ON clause
                    ' should refer to the new alias rather than the bare table.
                    If theLink.ID1 = iLinkID1 Then
                        sTmpTable1 = sNewTable1
                    End If
                Else
                    ' Same table pair with the same select-all flags means this join is already
                    ' present, so no join is generated. Differing flags still allow a second join.
                    If theLink.bSelectAll1 = Select1 And _
                    theLink.bSelectAll2 = Select2 Then
                        bGenAdd = False
                    End If
                End If
            Else
                ' The link touches one of the two tables under some alias. The database is asked
                ' whether this sFrField is tied to that link, to decide whether the ON clause must
                ' use that link's alias.
                If Split(theLink.sTable1, "_")(0) = Split(sNewTable1, "_")(0) Or _
                Split(theLink.sTable1, "_")(0) = Split(sNewTable2, "_")(0) Or _
                Split(theLink.sTable2, "_")(0) = Split(sNewTable1, "_")(0) Or _
                Split(theLink.sTable2, "_")(0) = Split(sNewTable2, "_")(0) Then
                    ' Looks up, through agREPORTFIELDSDET, a link pair matching this link's two
                    ' IDs in either order for the given sFrField. Only the presence of a first row
                    ' matters, not the value returned.
                    Me.myExecString = "SELECT agREPORTLINKS_1.sTABLE FROM agREPORTLINKS INNER JOIN agREPORTFIELDSDET ON " & _
                    "agREPORTLINKS.SYSREPORTLINKS = agREPORTFIELDSDET.SYSREPORTLINKS INNER JOIN agREPORTLINKS AS " & _
                    "agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS LEFT OUTER JOIN agREPORTFIELDS ON agREPORTFIELDSDET.SYSREPORTFIELDS = agREPORTFIELDS.SYSREPORTFIELDS " & _
                    "WHERE agREPORTFIELDS.sFRFIELD='" & CheckString(sFrField) & "' AND ((agREPORTLINKS_1.SYSREPORTLINKS=" & theLink.ID1.ToString & " AND agREPORTLINKS.SYSREPORTLINKS=" & theLink.ID2.ToString & ") OR " & _
                    "(agREPORTLINKS_1.SYSREPORTLINKS=" & theLink.ID2.ToString & " AND agREPORTLINKS.SYSREPORTLINKS=" & theLink.ID1.ToString & "))"
                    Me.myExec.CommandText = Me.myExecString
                    Me.myExec.Connection = Me.myDad.myOleConnection
                    Dim myObj As Object = Me.myExec.ExecuteScalar
                    ' ExecuteScalar gives Nothing when the query returns no rows. In that case the
                    ' ON clause keeps its default table names.
                    If myObj IsNot Nothing Then
                        If Split(theLink.sTable1, "_")(0) = Split(sNewTable1, "_")(0) Then
                            sTmpTable1 = theLink.sTable1
                        End If
                        If Split(theLink.sTable1, "_")(0) = Split(sNewTable2, "_")(0) Then
                            sTmpTable2 = theLink.sTable1
                        End If
                        If Split(theLink.sTable2, "_")(0) = Split(sNewTable1, "_")(0) Then
                            sTmpTable1 = theLink.sTable2
                        End If
                        If Split(theLink.sTable2, "_")(0) = Split(sNewTable2, "_")(0) Then
                            sTmpTable2 = theLink.sTable2
                        End If
                    End If

                End If
            End If
        Next

        ' sJoin1 is used when sTable2 is appended to an existing sTable1, and sJoin2 when sTable1
        ' is appended to an existing sTable2. sJoin2 is the mirror image, so the preserved side
        ' stays the same. For example, Select1 only gives LEFT in one direction and RIGHT in the
        ' other, keeping all sTable1 rows either way.
        If bGenAdd Then
            If Select1 Then
                If Select2 Then
                    sJoin1 = " FULL OUTER JOIN "
                    sJoin2 = " FULL OUTER JOIN "
                Else
                    sJoin1 = " LEFT OUTER JOIN "
                    sJoin2 = " RIGHT OUTER JOIN "
                End If
            Else
                If Select2 Then
                    sJoin1 = " RIGHT OUTER JOIN "
                    sJoin2 = " LEFT OUTER JOIN "
                Else
                    sJoin1 = " INNER JOIN "
                    sJoin2 = " INNER JOIN "
                End If
            End If
            Dim theNewLink As New Link()
            theNewLink.sTable1 = sNewTable1
            theNewLink.sTable2 = sNewTable2
            theNewLink.sField1 = sLField1
            theNewLink.sField2 = sLField2
            theNewLink.sFrField = sFrField
            theNewLink.ID1 = iLinkID1
            theNewLink.ID2 = iLinkID2
            theNewLink.sJoin = sJoin1
            theNewLink.bSelectAll1 = Select1
            theNewLink.bSelectAll2 = Select2

            blnAdded = False
            ' An untouched " FROM " means this is the first join. Both tables are written in one
            ' step and both names are recorded in arrFromTables.
            If Me.myFromString = " FROM " Then
                Me.myFromString = Me.myFromString & sTable1 & " AS " & sNewTable1 & sJoin1 & sTable2 & " ON " & sTable1 & "." & sLField1 & "=" & sTable2 & "." & sLField2 & " "
                Me.arrFromTables.Add(sNewTable1)
                Me.arrFromTables.Add(sTable2)
                blnAdded = True
            Else
                Dim bAdd1 As Boolean = True
                Dim bAddChild1 As Boolean = True
                ' Presence is checked by exact name, so sTable1 is looked up by its alias while
                ' sTable2 is looked up under its plain name.
                For iJ = 0 To arrFromTables.Count - 1
                    If Me.arrFromTables.Item(iJ) = sNewTable1 Then
                        bAdd1 = False
                    End If
                    If Me.arrFromTables.Item(iJ) = sTable2 Then
                        bAddChild1 = False
                    End If
                Next

                ' Only the first table is already joined, so sTable2 is attached to it. sTmpTable1
                ' may name an existing alias found above.
                If Not bAdd1 And bAddChild1 Then
                    Me.myFromString = Me.myFromString & sJoin1 & sTable2 & " ON " & sTmpTable1 & "." & sLField1 & "=" & sTable2 & "." & sLField2 & " "
                    Me.arrFromTables.Add(sTable2)
                    blnAdded = True
                End If
                ' Only the second table is already joined, so sTable1 is attached under its alias
                ' using the mirrored join type.
                If Not bAddChild1 And bAdd1 Then
                    Me.myFromString = Me.myFromString & sJoin2 & sTable1 & " AS " & sNewTable1 & " ON " & sNewTable1 & "." & sLField1 & "=" & sTmpTable2 & "." & sLField2 & " "
                    Me.arrFromTables.Add(sNewTable1)
                    blnAdded = True
                End If
                ' Neither table is joined yet, so the join cannot be written now. The link is
                ' parked in arrLinks unless an equivalent one is already waiting, and blnAdded
                ' stays False. When both tables are already present, nothing is written at all.
                If bAdd1 And bAddChild1 Then
                    Dim bAdded As Boolean = False
                    iJ = 0
                    ' Equivalence here ignores alias suffixes and IDs. It compares both field
                    ' names, base table names and both select-all flags.
                    While iJ < Me.arrLinks.Count And Not bAdded
                        Dim theOtherLink As Link = Me.arrLinks.Item(iJ)
                        If theNewLink.sField1 = theOtherLink.sField1 And _
                            theNewLink.sField2 = theOtherLink.sField2 And _
                            Split(theNewLink.sTable1, "_")(0) = Split(theOtherLink.sTable1, "_")(0) And _
                            Split(theNewLink.sTable2, "_")(0) = Split(theOtherLink.sTable2, "_")(0) And _
                            theNewLink.bSelectAll1 = theOtherLink.bSelectAll1 And _
                            theNewLink.bSelectAll2 = theOtherLink.bSelectAll2 _
                            Then
                            bAdded = True
                        End If
                        iJ = iJ + 1
                    End While
                    If Not bAdded Then
                        Me.arrLinks.Add(theNewLink)
                    End If
                End If
            End If
            If blnAdded Then
                Dim bAdded As Boolean = False
                iJ = 0
                ' The same equivalence test decides whether arrCurrLinks already holds this link.
                ' The removal loop below only runs when it does not.
                While iJ < Me.arrCurrLinks.Count And Not bAdded
                    Dim theOtherLink As Link = Me.arrCurrLinks.Item(iJ)
                    If theNewLink.sField1 = theOtherLink.sField1 And _
                        theNewLink.sField2 = theOtherLink.sField2 And _
                         Split(theNewLink.sTable1, "_")(0) = Split(theOtherLink.sTable1, "_")(0) And _
                        Split(theNewLink.sTable2, "_")(0) = Split(theOtherLink.sTable2, "_")(0) And _
                        theNewLink.bSelectAll1 = theOtherLink.bSelectAll1 And _
                        theNewLink.bSelectAll2 = theOtherLink.bSelectAll2 _
                        Then
                        bAdded = True
                    End If
                    iJ = iJ + 1
                End While
                ' An equivalent link waiting in arrLinks is now covered, so the first one found is
                ' removed. The new link is still added to arrCurrLinks.
                Dim bRemoved As Boolean = False
                iJ = 0
                While iJ < Me.arrLinks.Count And Not bAdded And Not bRemoved
                    Dim theOtherLink As Link = Me.arrLinks.Item(iJ)
                    If theNewLink.sField1 = theOtherLink.sField1 And _
                       theNewLink.sField2 = theOtherLink.sField2 And _
                        Split(theNewLink.sTable1, "_")(0) = Split(theOtherLink.sTable1, "_")(0) And _
                       Split(theNewLink.sTable2, "_")(0) = Split(theOtherLink.sTable2, "_")(0) And _
                       theNewLink.bSelectAll1 = theOtherLink.bSelectAll1 And _
                       theNewLink.bSelectAll2 = theOtherLink.bSelectAll2 _
                       Then
                        bRemoved = True
                        Me.arrLinks.RemoveAt(iJ)
                        iJ = iJ - 1
                    End If
                    iJ = iJ + 1
                End While
                If Not bAdded Then
                    Me.arrCurrLinks.Add(theNewLink)
                End If
                ' The alias is returned whether or not a join was written, so callers can refer to
                ' sTable1 by the name a later join would use.
                Return (sNewTable1)
            Else
                Return (sNewTable1)
            End If
        Else
            ' An empty string signals that an identical join was already applied and nothing was
            ' changed.
            Return ""
        End If
    End Function
#End Region

#Region " Get Link "
    ''' <summary>
    ''' Builds a Link from two table/field ends. When sLastTable2 equals sTable1 the values are kept
    ''' as given; otherwise every paired value is swapped, so the link leads on from the table the
    ''' previous link ended at.
    ''' </summary>
    Function GetLink(ByVal sTable1 As String, ByVal sField1 As String, ByVal sTable2 As String, ByVal sField2 As String, ByVal bSelectAll1 As Boolean, ByVal bSelectAll2 As Boolean, ByVal iID1 As Long, ByVal iID2 As Long, ByVal sFrfield As String, ByVal sLastTable2 As String) As Link
        Dim aLink As New Link()

        If sLastTable2 = sTable1 Then
            aLink.sTable1 = sTable1
            aLink.sTable2 = sTable2
            aLink.sField1 = sField1
            aLink.sField2 = sField2
            aLink.bSelectAll1 = bSelectAll1
            aLink.bSelectAll2 = bSelectAll2
            aLink.ID1 = iID1
            aLink.ID2 = iID2
        Else
            aLink.sTable1 = sTable2
            aLink.sTable2 = sTable1
            aLink.sField1 = sField2
            aLink.sField2 = sField1
            aLink.bSelectAll1 = bSelectAll2
            aLink.bSelectAll2 = bSelectAll1
            aLink.ID1 = iID2
            aLink.ID2 = iID1
        End If
        ' sFrField is not paired with either end, so it is set the same way in both orientations.
        aLink.sFrField = sFrfield
        Return aLink

    End Function
#End Region
End Class
