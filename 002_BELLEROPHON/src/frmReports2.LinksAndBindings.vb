' Builds the join part of a report's SQL FROM clause from a list of table links, and gathers the
' data fields bound to report controls into a field list. AddLinks2 appends to the form's
' myFromString and arrFromTables, and compares each new link against the links already joined in
' arrCurrLinks. Base table names are the text before the first underscore, and suffixed names such
' as a base name followed by "_2" act as aliases for repeated tables. PopPanelBindings walks a
' panel's controls and hands each binding collection to PopBindings, which adds any field not
' already in myFieldsArray by looking its column up in myReportSet.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraReports.UI

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Processes the links from last to first, appending one join per usable link to myFromString
    ''' and rewriting each link's table names to the aliases it used. It returns the alias of the
    ''' last link processed, which is the first item of arrAddLinks. In parameter mode
    ''' (blnParamField True), links are never added to arrCurrLinks; SetConstraintRowTables is
    ''' called with each joined table pair instead.
    ''' </summary>
    Public Function AddLinks2(ByVal arrAddLinks As ArrayList, ByVal joinLink As Link, ByVal blnParamField As Boolean) As String
        Dim u As Integer

        'tables to check against for direct linkage
        Dim iCurrLinks As Integer
        Dim iTemp As Integer

        'indicators of whether current field group has a link with any other group
        Dim blnLinked As Boolean
        Dim blnLinkedTmp As Boolean
        Dim blnLinkedDir As Boolean

        'current link object being created
        Dim linkCurr As Link

        'comparison link objects
        Dim linkCheck As Link
        Dim linkPrev As Link

        Dim strSource As String
        Dim strDest As String
        Dim strJoin As String
        Dim arrTempLinks As ArrayList
        Dim i As Integer
        Dim blnLinkAdded As Boolean
        Dim strPrevDest As String
        Dim arrLinkedFields As ArrayList
        Dim arrNewAddLinks As ArrayList
        Dim blnFromAdded As Boolean
        u = 0
        iTemp = 0
        iCurrLinks = 0
        blnLinked = False
        blnLinkedTmp = False
        blnLinkedDir = False
        strSource = ""
        strDest = ""
        strPrevDest = ""
        strJoin = ""

        arrTempLinks = New ArrayList
        arrLinkedFields = New ArrayList
        blnLinkAdded = False
        arrNewAddLinks = New ArrayList
        blnFromAdded = False
        ' Items are read by the index Count-1-i, so with three links the order is index 2, then 1,
        ' then 0.
        For i = 0 To arrAddLinks.Count - 1

            linkCurr = CType(arrAddLinks.Item(arrAddLinks.Count - 1 - i), Link)

            arrTempLinks.Clear()
            arrLinkedFields.Clear()
            ' Only the base name is kept here, so in the first join the alias equals the table
            ' name.
            strSource = Split(linkCurr.sTable1, "_")(0)
            strDest = Split(linkCurr.sTable2, "_")(0)
            ' blnLinkAdded is set only in parameter mode, where arrCurrLinks stays empty, so it is
            ' what keeps later parameter links out of this first-join branch.
            If (arrCurrLinks.Count = 0 And blnLinkAdded = False) Then
                'first iteration or no links have been done to this level yet
                'and join type can still be set
                If linkCurr.bSelectAll1 Then
                    If linkCurr.bSelectAll2 Then
                        strJoin = " FULL OUTER JOIN "
                    Else
                        strJoin = " LEFT OUTER JOIN "
                    End If
                Else
                    If linkCurr.bSelectAll2 Then
                        strJoin = " RIGHT OUTER JOIN "
                    Else
                        strJoin = " INNER JOIN "
                    End If

                End If
                ' For links Orders_1.CustID to Customers.ID with neither select-all flag set, this
                ' appends "Orders AS Orders INNER JOIN Customers AS Customers ON
                ' Orders.CustID=Customers.ID".
                myFromString = myFromString & Split(linkCurr.sTable1, "_")(0) & " AS " & strSource & strJoin & Split(linkCurr.sTable2, "_")(0) & " AS " & strDest & " ON " & strSource & _
                    "." & linkCurr.sField1 & "=" & strDest & "." & linkCurr.sField2

                arrFromTables.Add(strSource)
                arrFromTables.Add(strDest)
                If blnParamField = False Then
                    arrCurrLinks.Add(linkCurr)
                Else
                    blnLinkAdded = True
                    SetConstraintRowTables(strSource, strDest)
                End If
            Else
                blnLinked = False
                blnLinkedDir = False
                blnLinkedTmp = False

                iCurrLinks = 0
                'compare new link to each existing link
                If blnParamField = False Then
                    While iCurrLinks < arrCurrLinks.Count And blnLinked = False
                        linkCheck = CType(arrCurrLinks.Item(iCurrLinks), Link)

                        ' If Source and dest of new link are already present ,blnLinked = true
                        If (linkCurr.ID1 = linkCheck.ID1 And linkCurr.ID2 = linkCheck.ID2) Or (linkCurr.ID2 = linkCheck.ID1 And linkCurr.ID1 = linkCheck.ID2) Then
                            ' When an earlier link in arrAddLinks exists, the dest to reuse is
                            ' whichever table of the matched link shares a base name with that
                            ' link's sTable2. Otherwise it is the one that matches the current
                            ' dest. If neither table matches, strPrevDest keeps its value from
                            ' earlier iterations.
                            If arrAddLinks.Count - 2 - i >= 0 Then
                                linkPrev = CType(arrAddLinks.Item(arrAddLinks.Count - 2 - i), Link)
                                If Split(linkPrev.sTable2, "_")(0) = Split(linkCheck.sTable2, "_")(0) Then
                                    strPrevDest = linkCheck.sTable2
                                ElseIf Split(linkPrev.sTable2, "_")(0) = Split(linkCheck.sTable1, "_")(0) Then
                                    strPrevDest = linkCheck.sTable1
                                End If
                            Else
                                If Split(linkCurr.sTable2, "_")(0) = Split(linkCheck.sTable2, "_")(0) Then
                                    strPrevDest = linkCheck.sTable2
                                ElseIf Split(linkCurr.sTable2, "_")(0) = Split(linkCheck.sTable1, "_")(0) Then
                                    strPrevDest = linkCheck.sTable1
                                End If
                            End If

                            blnLinked = True

                            'join is present at another level,no need to add join again
                            'compare each new link to each existing link to see
                            'if any join can be had on a higher level
                        Else
                            ' For later links, the new link may attach wherever an existing link
                            ' already holds a table with the new dest's base name, and the dest is
                            ' renamed to that link's full, possibly suffixed, name.
                            If i <> 0 Then
                                'condition has been added to avoid linking of tables in high level joins to
                                'existing high level joins
                                If Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable2, "_")(0) Or Split(linkCheck.sTable2, "_")(0) = Split(linkCurr.sTable2, "_")(0) Then
                                    blnLinkedTmp = True
                                    If Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable2, "_")(0) Then
                                        linkCurr.sTable2 = linkCheck.sTable1
                                    Else
                                        linkCurr.sTable2 = linkCheck.sTable2
                                    End If
                                End If
                            Else
                                ' The first link processed may only attach through the existing
                                ' link whose IDs equal joinLink's, and only if that link is not
                                ' the same base-name pair as the new one.
                                If joinLink.ID1 = linkCheck.ID1 And joinLink.ID2 = linkCheck.ID2 Then
                                    If Not (Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable1, "_")(0)) Or Not (Split(linkCheck.sTable2, "_")(0) = Split(linkCurr.sTable2, "_")(0)) Then
                                        If Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable2, "_")(0) Or Split(linkCheck.sTable2, "_")(0) = Split(linkCurr.sTable2, "_")(0) Then
                                            blnLinkedTmp = True
                                            If Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable2, "_")(0) Then
                                                linkCurr.sTable2 = linkCheck.sTable1
                                            Else
                                                linkCurr.sTable2 = linkCheck.sTable2
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' The loop stops at the first exact ID match. A later existing link that
                        ' matches only the dest base name can still overwrite an earlier rename of
                        ' sTable2.
                        iCurrLinks = iCurrLinks + 1
                    End While
                Else
                    ' In parameter mode there is nothing in arrCurrLinks to compare against, so
                    ' every later link is joined.
                    blnLinkedTmp = True
                End If

                ' Only if there is one table from the new link in the current links and
                ' the second table isn't linked in directly to any of the current tables,
                If blnLinked = False Then
                    If blnLinkedTmp Then
                        arrTempLinks = New ArrayList
                        ' Counts the distinct full table names in arrCurrLinks whose base name
                        ' equals the new source's base name, so the new source gets the next free
                        ' numbered alias.
                        For iTemp = 0 To arrCurrLinks.Count - 1
                            linkCheck = CType(arrCurrLinks.Item(iTemp), Link)
                            If Split(linkCheck.sTable1, "_")(0) = Split(linkCurr.sTable1, "_")(0) Then
                                'linkCheck is a link that has the source table of linkCurr as it's
                                'source/dest table.
                                u = 0
                                blnLinkedDir = False
                                ' Linear scan that keeps arrTempLinks free of duplicates, so the
                                ' same name found in two links is counted once.
                                While u < arrTempLinks.Count And blnLinkedDir = False
                                    If arrTempLinks(u) = linkCheck.sTable1 Then
                                        blnLinkedDir = True
                                    End If
                                    u = u + 1
                                End While
                                If blnLinkedDir = False Then
                                    arrTempLinks.Add(linkCheck.sTable1)
                                End If
                            End If
                            If Split(linkCheck.sTable2, "_")(0) = Split(linkCurr.sTable1, "_")(0) Then
                                'linkCheck is a link that has the source table of new links dest table as it's
                                'source/dest table.
                                u = 0
                                blnLinkedDir = False
                                While u < arrTempLinks.Count And blnLinkedDir = False
                                    If arrTempLinks(u) = linkCheck.sTable2 Then
                                        blnLinkedDir = True
                                    End If
                                    u = u + 1
                                End While
                                If blnLinkedDir = False Then
                                    arrTempLinks.Add(linkCheck.sTable2)
                                End If
                            End If
                        Next
                        If arrTempLinks.Count <> 0 Then
                            ' If Orders and Orders_1 are already joined, the count is 2 and the
                            ' new source becomes Orders_2.
                            strSource = Split(strSource, "_")(0) & "_" & arrTempLinks.Count.ToString
                        End If
                        'still need to do direct link
                        If linkCurr.bSelectAll1 Then
                            If linkCurr.bSelectAll2 Then
                                strJoin = " FULL OUTER JOIN "
                            Else
                                strJoin = " RIGHT OUTER JOIN "
                            End If
                        Else
                            If linkCurr.bSelectAll2 Then
                                strJoin = " LEFT OUTER JOIN "
                            Else
                                strJoin = " INNER JOIN "
                            End If

                        End If
                        ' strPrevDest is not reset between iterations, so the new table joins to
                        ' the previous alias unless the search above set a dest, and falls back to
                        ' this link's dest only when it is still empty.
                        If strPrevDest = "" Then
                            strPrevDest = strDest
                        End If
                        'add to from string the join
                        If myFromString = " FROM " Then
                            myFromString = myFromString & linkCurr.sTable1
                        Else
                            myFromString = myFromString & strJoin & Split(linkCurr.sTable1, "_")(0) & " AS " & strSource & " ON " & strSource & _
                             "." & linkCurr.sField1 & "=" & strPrevDest & "." & linkCurr.sField2
                        End If
                        arrFromTables.Add(strSource)

                        If blnParamField = True Then
                            SetConstraintRowTables(strSource, strPrevDest)
                        End If
                    End If
                    ' These renames run even when the link was not joined, so the stored link
                    ' still ends up holding its base source name and the chosen dest.
                    linkCurr.sTable1 = strSource
                    If strPrevDest <> "" Then
                        linkCurr.sTable2 = strPrevDest
                    Else
                        linkCurr.sTable2 = strDest
                    End If
                    If blnLinkedTmp = True And blnParamField = False Then
                        arrCurrLinks.Add(linkCurr)
                        ' The next link processed will join onto this alias unless its own search
                        ' finds another dest.
                        strPrevDest = strSource
                    End If
                End If
            End If

            linkCurr.sTable1 = strSource
            ' The updated link is written back so callers see the aliases in arrAddLinks.
            arrAddLinks.Item(arrAddLinks.Count - 1 - i) = linkCurr
        Next
        Return strSource

    End Function
    ''' <summary>
    ''' Adds a PrintField for each bound column not yet in myFieldsArray, using the column's caption
    ''' as ActName and its ColumnName as Name.
    ''' </summary>
    Private Sub PopBindings(ByVal myBindings As DevExpress.XtraReports.UI.XRBindingCollection)
        Dim i As Integer
        Dim j As Integer
        Dim arrLevels As Array
        Dim arrCheck As Array
        Dim tempTable As String
        Dim myField As PrintField
        Dim blnFound As Boolean
        Dim myNewField As PrintField
        Dim strName As String
        i = 0
        j = 0
        For i = 0 To myBindings.Count - 1
            blnFound = False
            tempTable = myBindings(i).DataMember
            arrLevels = Split(tempTable, ".")
            ' Bindings whose last segment starts with "@", "*" or "#", or whose DataMember starts
            ' with "xrLabel", are skipped.
            If arrLevels(arrLevels.Length - 1).ToString.StartsWith("@") = False And arrLevels(arrLevels.Length - 1).ToString.StartsWith("*") = False And tempTable.StartsWith("xrLabel") = False And arrLevels(arrLevels.Length - 1).ToString.StartsWith("#") = False Then

                arrCheck = tempTable.Split(".")
                ' The table name is the third dot-separated segment minus its first nine
                ' characters, because Mid starts at position 10. A twelve-character segment
                ' therefore gives a three-character name.
                strName = Mid(arrCheck(2), 10)
                    ' There is no early exit, so every entry is compared. A field counts as
                    ' present only when its table, caption and column name all match.
                    For j = 0 To myFieldsArray.Count - 1
                        myField = CType(myFieldsArray(j), PrintField)
                    If myField.Table = strName And myField.ActName = myReportSet.Tables.Item(strName).Columns.Item(arrCheck(arrCheck.Length - 1).ToString).Caption And myField.Name = myReportSet.Tables.Item(strName).Columns.Item(arrCheck(arrCheck.Length - 1).ToString).ColumnName Then
                            blnFound = True
                        End If
                    Next
                    If blnFound = False Then
                        myNewField = New PrintField
                    myNewField.ActName = myReportSet.Tables.Item(strName).Columns.Item(arrCheck(arrCheck.Length - 1).ToString).Caption
                    myNewField.Name = myReportSet.Tables.Item(strName).Columns.Item(arrCheck(arrCheck.Length - 1).ToString).ColumnName
                    myNewField.Table = strName
                        myFieldsArray.Add(myNewField)
                    End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Gathers bindings from the panel itself and recursively from its children. Subreports are
    ''' skipped entirely, and for tables only the cells' bindings are read.
    ''' </summary>
    Private Sub PopPanelBindings(ByVal myPanel As DevExpress.XtraReports.UI.XRPanel)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        i = 0
        j = 0
        k = 0
        PopBindings(myPanel.DataBindings)
        For i = 0 To myPanel.Controls.Count - 1
            ' Any control that is not a panel, table or subreport has its own bindings read
            ' directly.
            If TypeOf myPanel.Controls.Item(i) Is DevExpress.XtraReports.UI.XRPanel = False And TypeOf myPanel.Controls.Item(i) Is DevExpress.XtraReports.UI.XRTable = False And TypeOf myPanel.Controls.Item(i) Is DevExpress.XtraReports.UI.XRSubreport = False Then
                PopBindings(myPanel.Controls.Item(i).DataBindings)
            ElseIf TypeOf myPanel.Controls.Item(i) Is DevExpress.XtraReports.UI.XRTable Then
                Dim tmpTables As DevExpress.XtraReports.UI.XRTable
                tmpTables = DirectCast(myPanel.Controls.Item(i), DevExpress.XtraReports.UI.XRTable)
                Dim tmpRows As DevExpress.XtraReports.UI.XRTableRow
                Dim tmpCells As DevExpress.XtraReports.UI.XRTableCell
                ' Only the cell bindings are passed on; the bindings of the table and its rows are
                ' not read.
                For j = 0 To tmpTables.Rows.Count - 1
                    tmpRows = tmpTables.Rows(j)
                    For k = 0 To tmpRows.Cells.Count - 1
                        tmpCells = tmpRows.Cells(k)
                        PopBindings(tmpCells.DataBindings)
                    Next
                Next
            ElseIf TypeOf myPanel.Controls.Item(i) Is DevExpress.XtraReports.UI.XRPanel Then
                ' Nested panels recurse, so bindings at any depth of panel nesting are collected.
                PopPanelBindings(DirectCast(myPanel.Controls(i), DevExpress.XtraReports.UI.XRPanel))
            End If
        Next
    End Sub
End Class
