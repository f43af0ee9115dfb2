' Applies the colours ticked in gvColours to every stock code listed in gvColourFile, adding or
' deleting colour links product by product and writing a per-row status. Codes are resolved to
' stock IDs through a parameterised ADODB query against s3STOCKDESCRIPTION. Range-type combo boxes
' are filled from s3RANGECATTYPES the first time they drop down. The ListView comparer sorts range
' items by the text of one chosen column.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bDelColours picks the mode: True removes each ticked colour from every matched product,
    ''' False adds any ticked colour the product does not already have.
    ''' </summary>
    Private Sub AddColoursByFile(ByVal bDelColours As Boolean)
        Dim i As Integer, X As Integer
        Dim szCode, szMSG As String
        Dim iStockID As Long

        Cursor.Current = Cursors.WaitCursor

        i = 0
        X = 0

        szMSG = ""

        ' The maximum is RowCount - 1 and the bar steps once at the start of each row, so it
        ' reaches the end as the last row begins.
        pbcColours.Properties.Maximum = gvColourFile.RowCount - 1
        pbcColours.Properties.Minimum = 0
        pbcColours.Position = pbcColours.Properties.Minimum
        pbcColours.Properties.Step = 1

        For i = 0 To gvColourFile.RowCount - 1

            pbcColours.PerformStep()
            pbcColours.Update()


            gvColourFile.FocusedRowHandle = i
            szCode = s3GBCode.CheckString(gvColourFile.GetRowCellValue(i, "Code"))

            iStockID = GetStockIDByCode(szCode)

            ' A stock ID of zero means the code was not found, so any non-zero ID counts as a
            ' match.
            If iStockID Then
                For X = 0 To gvColours.RowCount - 1

                    If gvColours.GetRowCellValue(X, "Tick") = True Then
                        If Not bDelColours Then
                            ' Colours already linked to the product are skipped and leave that
                            ' row's status unchanged. With several ticked colours, the status from
                            ' the last one processed is the one that shows.
                            If Not CheckColourExists(iStockID.ToString, gvColours.GetRowCellValue(X, "ID").ToString) Then
                                Try
                                    AddColourInfoToProd(iStockID.ToString, gvColours.GetRowCellValue(X, "ID").ToString)
                                    gvColourFile.SetRowCellValue(i, "Status", "Colours Added.")
                                Catch e As Exception
                                    gvColourFile.SetRowCellValue(i, "Status", "Copy Error.")

                                End Try
                            Else
                            End If
                        Else
                            Try
                                DeleteColourInfoFromProd(iStockID.ToString, gvColours.GetRowCellValue(X, "ID").ToString)
                                gvColourFile.SetRowCellValue(i, "Status", "Colours Removed.")
                            Catch e As Exception
                                gvColourFile.SetRowCellValue(i, "Status", "Remove Error.")
                            End Try

                        End If
                    End If
                Next
            Else
                gvColourFile.SetRowCellValue(i, "Status", "Code Not Found.")
            End If

        Next

        Cursor.Current = Cursors.Default

        ' Both modes refresh colours for iStockSYSCODE, the form's current stock record, rather
        ' than for any of the products changed in the loop.
        If bDelColours Then
            Call UpdateColours(iStockSYSCODE)
            s3GBCode.cMsgBoxOK("Ok", "Colours Removed.", "Information", False, False)
        Else
            Call UpdateColours(iStockSYSCODE)
            s3GBCode.cMsgBoxOK("Ok", "Colours Copied.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the code has no row or the ID is null, and AddColoursByFile treats 0 as "Code
    ''' Not Found."
    ''' </summary>
    Private Function GetStockIDByCode(ByVal szCode As String) As Long
        Dim myCmd As New Command
        Dim myData As Recordset
        Dim iID As Long = 0

        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?"
        ' ADO needs a parameter size of at least 1, so an empty code still gets size 1. For
        ' example, "AB12" is sent with size 4.
        myCmd.Parameters.Append(myCmd.CreateParameter("sOURCODE", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(szCode.Length, 1), szCode))
        myData = myCmd.Execute()

        If Not myData.EOF Then
            If Not IsDBNull(myData("sSTOCKID").Value) Then iID = CLng(myData("sSTOCKID").Value)
        End If
        myData.Close()

        Return iID
    End Function

    Private Sub gvColours_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvColours.CellValueChanging
        ' After the first change to colColour, that column becomes read-only for the rest of the
        ' grid's life.
        If e.Column.Name = "colColour" Then e.Column.OptionsColumn.AllowEdit = False
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim myItem As ListViewItem
        For Each myItem In lvRanges.CheckedItems
            ' The fourth column of each checked range item, SubItems(3), is the value passed on
            ' for label printing.
            PrintRangeLabel(myItem.SubItems(3).Text)
        Next
    End Sub

#Region "Add/ Remove Colours"


#End Region

#Region "Ranges"



#End Region

#Region "Ranges drop down lists"

    Private Sub cboxRangeType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRangeType.DropDown
        ' The list is filled only on the first drop-down. Its items stay loaded, so later
        ' drop-downs skip the query.
        If cboxRangeType.Items.Count > 0 Then Exit Sub
        Call PopRangeTypes(cboxRangeType)
    End Sub

    Private Sub cboxRangeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRangeType.SelectedIndexChanged


    End Sub

    Private Sub PopRangeTypes(ByVal myCombo As ComboBox)
        Dim myData As New Recordset
        Dim szSQL As String = ""

        szSQL = "SELECT rDESCRIPTION FROM s3RANGECATTYPES ORDER BY rDESCRIPTION"
        ' A static cursor makes RecordCount reliable, and the check below depends on it.
        myData.Open(szSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic, , -1)

        ' The list is cleared before loading so a repeat call cannot add duplicate descriptions.
        myCombo.Items.Clear()
        If myData.RecordCount > 0 Then
            myData.MoveFirst()
            Do While Not myData.EOF
                myCombo.Items.Add(myData("rDESCRIPTION").Value)
                myData.MoveNext()
            Loop
        End If
        myData.Close()
    End Sub


    Private Sub cboxRangeType1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRangeType1.DropDown
        If cboxRangeType1.Items.Count > 0 Then Exit Sub
        Call PopRangeTypes(cboxRangeType1)
    End Sub

    Private Sub cboxRangeType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRangeType1.SelectedIndexChanged

    End Sub
#End Region

#Region " Fabric Naked"
    Private Structure MyRangesStruct
        Dim SYSID As Long
        Dim RANGENAME As String
        Dim PRICE As Double
        Dim COST As Double
        Dim LEADTIME As Integer
        Dim RangeID As Long
        Dim SUPPID As Long
        Dim UpDateDate As Date
    End Structure
    Private Structure Edgeinfo
        Friend edge1 As String
        Friend edge2 As String
        Friend edge3 As String
        Friend edge4 As String
    End Structure
    Private Structure Groove
        Friend groove1 As String
        Friend groove2 As String
        Friend groove3 As String
        Friend groove4 As String
    End Structure

    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Without a column argument, sorting uses the item's first column.
        ''' </summary>
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' If either item has no subitem at col, the error is ignored and the function returns
            ' 0, so the pair sorts as equal.
            On Error Resume Next
            ' String.Compare is case- and culture-sensitive, so the ordering is alphabetical by
            ' text, not numeric.
            Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function
        Private col As Integer
    End Class 'ListViewItemComparer

#End Region

End Class
