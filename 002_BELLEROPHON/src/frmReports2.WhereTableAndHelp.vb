' Stores and reloads a report's WHERE conditions, adds help on hover, runs the preview progress
' and pause controls, and sorts lists of joins. SaveWhereTable replaces the agREPORTSWHERE rows
' for the current report with the rows collected in myWhereSaveTable. GetWhereTableString reads
' those rows back, fills empty or zero values from the current selections, and appends to
' myWhereString. Both take the report ID from the first comma-separated part of the report
' control's Tag. timerPreview polls iRecPos and iRecCount and, once they finish, binds the report
' to myReportSet and removes parameter-formula rows from the constraint and select tables.
Imports System.Threading
Partial Public Class frmReports2

    Inherits System.Windows.Forms.Form
#Region "Variables Used"
    'standard string to execute sql commands
    'standard ole db command conduit to the database 
    'the two tables used to create the report
    'array containing formula ids of expressions used in report
    'dummy loop variables used in reports
    'A string representing the where clause put together from the constraints etc..
    'my dataset temporary holding object that gets populated in ExecuteSelect and
    'used in report design module
    'The report object that holds the finished report definition
    'sets up the object to run threaded background process
    'flag used to display threaded reports
    'variables used to update the progress bar during threaded reports
    'variable used to check if btncancel has been called to exit form
    'temporary table used for keeping track of report where constraints
#End Region

    ''' <summary>
    ''' Builds two fixed parameters and four static values, then prints the "Stock Label 3" report
    ''' once by passing them to PrintReport with myDad, False and a fixed string.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim myPar(1) As s3GBCode.Parameter
        myPar(0) = New s3GBCode.Parameter
        myPar(0).sActField = "sOURCODE"
        myPar(0).sFrField = "Product Code"
        myPar(0).sOperation = "Equal To"
        myPar(0).sTable = "s3STOCKDESCRIPTION"
        myPar(0).sValue = "*K203"

        myPar(1) = New s3GBCode.Parameter
        myPar(1).sActField = "SYSID"
        myPar(1).sFrField = "SawList ID"
        myPar(1).sOperation = "Equal To"
        myPar(1).sTable = "s3SAWLIST"
        myPar(1).sValue = "72649107"

        Dim myID(3) As StaticValue

        Dim myS As New StaticValue
        myS.ID = 72985313
        myS.Name = "Routing"
        myS.Value = "ROUTING"

        myID(0) = myS

        myS = New StaticValue
        myS.ID = 72986262
        myS.Name = "Grooving"
        myS.Value = "GROOVING"

        myID(1) = myS

        myS = New StaticValue
        myS.ID = 72986265
        myS.Name = "Edging"
        myS.Value = "EDGING"

        myID(2) = myS

        myS = New StaticValue
        myS.ID = 72986294
        myS.Name = "Barcode String"
        myS.Value = "BARCODE"

        myID(3) = myS

        PrintReport("Stock Label 3", myPar, myDad, myID, False, "Samsung CLP-600 Series")
    End Sub

    ''' <summary>
    ''' Repeats the BarButtonItem1 print ten times and rebuilds the arrays on each pass. The counter
    ''' is the iAloop member that GenerateWhereString and timerPreview_Tick also loop over, so it is
    ''' left at 10.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        iAloop = 0
        Do
            Dim myPar(1) As s3GBCode.Parameter
            myPar(0) = New s3GBCode.Parameter
            myPar(0).sActField = "sOURCODE"
            myPar(0).sFrField = "Product Code"
            myPar(0).sOperation = "Equal To"
            myPar(0).sTable = "s3STOCKDESCRIPTION"
            myPar(0).sValue = "*K203"

            myPar(1) = New s3GBCode.Parameter
            myPar(1).sActField = "SYSID"
            myPar(1).sFrField = "SawList ID"
            myPar(1).sOperation = "Equal To"
            myPar(1).sTable = "s3SAWLIST"
            myPar(1).sValue = "72649107"

            Dim myID(3) As StaticValue

            Dim myS As New StaticValue
            myS.ID = 72985313
            myS.Name = "Routing"
            myS.Value = "ROUTING"

            myID(0) = myS

            myS = New StaticValue
            myS.ID = 72986262
            myS.Name = "Grooving"
            myS.Value = "GROOVING"

            myID(1) = myS

            myS = New StaticValue
            myS.ID = 72986265
            myS.Name = "Edging"
            myS.Value = "EDGING"

            myID(2) = myS

            myS = New StaticValue
            myS.ID = 72986294
            myS.Name = "Barcode String"
            myS.Value = "BARCODE"

            myID(3) = myS

            PrintReport("Stock Label 3", myPar, myDad, myID, False, "Samsung CLP-600 Series")

            iAloop += 1
        Loop Until iAloop = 10
    End Sub

    ''' <summary>
    ''' The column names written here (Table, Act Name, Fr Name, Operation, Value) are the ones
    ''' SaveWhereTable and GetWhereTableString read back.
    ''' </summary>
    Private Sub AddToWhereTable( _
ByVal sTable As String, _
ByVal sActField As String, _
ByVal sFrField As String, _
ByVal sOperation As String, _
ByVal sValue As String)

        'create new row in temp where table 
        Dim newRowWhere As DataRow
        newRowWhere = myWhereSaveTable.NewRow
        newRowWhere("Table") = sTable
        newRowWhere("Act Name") = sActField
        newRowWhere("Fr Name") = sFrField
        newRowWhere("Operation") = sOperation
        newRowWhere("Value") = sValue
        myWhereSaveTable.Rows.Add(newRowWhere)
    End Sub

    ''' <summary>
    ''' The delete runs before the inserts, so after a full run the stored rows mirror
    ''' myWhereSaveTable. On any exception, parameters are cleared and a message box is shown, and
    ''' rows already written stay in the database.
    ''' </summary>
    Private Sub SaveWhereTable()

        Try
            'save criteria for report 
            Dim newRowWhere As DataRow
            'get sysid of report
            Dim iReport As Long = Split(CType(myReport, DevExpress.XtraReports.UI.XRControl).Tag, ",")(0)

            'delete all rows in agreportswhere that have sysreports = report
            myExecString = "DELETE FROM agREPORTSWHERE WHERE SYSREPORTS=" & iReport.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            For i As Integer = 0 To myWhereSaveTable.Rows.Count - 1
                newRowWhere = myWhereSaveTable.Rows(i)

                ' Each row gets a fresh key from GetNewSeed. The five text columns use positional
                ' ? markers, so the AddWithValue calls below must stay in the same order as the
                ' column list.
                myExecString = "INSERT INTO agREPORTSWHERE (SYSREPORTSWHERE, SYSREPORTS, sTABLE, sACTNAME, sNAME, sOPERATION, sVAL) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & "," & iReport.ToString & ",?,?,?,?,?)"

                myExec.CommandText = myExecString
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("sTABLE", newRowWhere("Table").ToString)
                myExec.Parameters.AddWithValue("sACTNAME", newRowWhere("Act Name").ToString)
                myExec.Parameters.AddWithValue("sNAME", newRowWhere("Fr Name").ToString)
                myExec.Parameters.AddWithValue("sOPERATION", newRowWhere("Operation").ToString)
                ' "value" in lower case still finds the "Value" column, because DataRow lookup by
                ' name falls back to a case-insensitive match.
                myExec.Parameters.AddWithValue("sVAL", newRowWhere("value").ToString)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()

            Next


        Catch ex As Exception
            If myExec IsNot Nothing Then myExec.Parameters.Clear()
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the query to the database", "Error", False, False)


        End Try


    End Sub

    ''' <summary>
    ''' Neither myWhereSaveTable nor myWhereString is reset here. Loaded rows are added to what is
    ''' already in the table, and conditions are appended to any existing clause, so the caller
    ''' decides when to clear them.
    ''' </summary>
    Private Sub GetWhereTableString()

        Dim i As Integer = 0
        Dim iC As Integer = 0
        Dim iField As Integer = 0
        Dim bFound As Boolean = False

        Try
            'get sysid of report
            Dim myStringRep As String = "SELECT * FROM agREPORTSWHERE WHERE SYSREPORTS=" & Split(CType(myReport, DevExpress.XtraReports.UI.XRControl).Tag, ",")(0)
            Dim myRepWhereRS As New ADODB.Recordset
            ' Opens the recordset with a keyset cursor (type 1), so RecordCount is known before
            ' the rows are walked.
            myRepWhereRS.Open(myStringRep, myDad.myConnection, 1, -1)
            If myRepWhereRS.RecordCount > 0 Then
                myRepWhereRS.MoveFirst()
                Do Until myRepWhereRS.EOF
                    Dim newRowWhere As DataRow
                    newRowWhere = myWhereSaveTable.NewRow
                    newRowWhere("Table") = myRepWhereRS("sTABLE").Value
                    newRowWhere("Act Name") = myRepWhereRS("sACTNAME").Value
                    newRowWhere("Fr Name") = myRepWhereRS("sNAME").Value
                    newRowWhere("Operation") = myRepWhereRS("sOPERATION").Value
                    newRowWhere("Value") = myRepWhereRS("sVAL").Value
                    myWhereSaveTable.Rows.Add(newRowWhere)
                    myRepWhereRS.MoveNext()
                Loop
            End If

            myRepWhereRS.Close()

            ' Every row in myWhereSaveTable is turned into a condition, including rows that were
            ' there before this load.
            For i = 0 To myWhereSaveTable.Rows.Count - 1
                Dim sCuOp As String
                Dim sCuVar As String
                Dim newRowWhere As DataRow
                newRowWhere = myWhereSaveTable.Rows(i)
                ' A stored value of "" or "0" acts as a placeholder. It is taken from the first
                ' current select row whose constraint matches on stripped table name, display
                ' name, actual name and operation. A stored "0" from a numeric default is
                ' therefore replaced by the user's current choice. Both loops stop at the first
                ' match.
                If newRowWhere("Value") = "" Or newRowWhere("Value") = "0" Then
                    bFound = False
                    iC = 0
                    Do While iC < myConstraintFieldTable.Rows.Count And Not bFound
                        Dim myConRow As DataRow = myConstraintFieldTable.Rows(iC)
                        iField = 0
                        Do While iField < mySelectTable.Rows.Count And Not bFound
                            Dim mySelectRow As DataRow = mySelectTable.Rows(iField)
                            If myConRow("Formula ID") = mySelectRow("Formula ID") Then
                                'do the comparison on the boolean function
                                If Split(newRowWhere("Table"), "_")(0) = Split(myConRow("Table"), "_")(0) And newRowWhere("Fr Name") = myConRow("Field") And newRowWhere("Act Name") = myConRow("Act Field") And mySelectRow("Operation") = newRowWhere("Operation") Then
                                    bFound = True
                                    newRowWhere("Value") = mySelectRow("Value")
                                End If
                            End If
                            iField += 1
                        Loop
                        iC += 1
                    Loop
                End If

                ' The same mapping as GenerateWhereString is used, and unknown operation text
                ' stays "=".
                sCuOp = "="
                Select Case newRowWhere("Operation").ToString
                    Case "Not Equal To"
                        sCuOp = "<>"
                    Case "Less Than"
                        sCuOp = "<"
                    Case "Less Than Or Equal To"
                        sCuOp = "<="
                    Case "Greater Than"
                        sCuOp = ">"
                    Case "Greater Than Or Equal To"
                        sCuOp = ">="

                End Select

                sCuVar = newRowWhere("Value")
                ' A value that is still empty after the lookup gets the same type defaults as
                ' GenerateWhereString. Here the type is looked up with the stored table name,
                ' suffix included.
                If sCuVar = "" Then
                    Dim dataType As String = GetColumnDataType(newRowWhere("Table"), newRowWhere("Act Name"))
                    'works for following datatypes and other dates as well
                    '	bit	1
                    '	tinyint	1
                    '	smallint	2
                    '	decimal	5-17
                    '	smallmoney	4
                    '	int	4
                    '	money	8
                    '	float	8
                    '	real	4
                    If dataType = "bigint" Or dataType = "numeric" Or dataType = "bit" Or dataType = "smallint" Or dataType = "decimal" Or dataType = "smallmoney" Or dataType = "int" Or dataType = "tinyint" Or dataType = "money" Or dataType = "float" Or dataType = "real" Then
                        sCuVar = "0"
                    ElseIf dataType = "date" Or dataType = "datetimeoffset" Or dataType = "datetime2" Or dataType = "smalldatetime" Or dataType = "datetime" Or dataType = "time" Then
                        sCuVar = "01/01/1900 00:00:00"
                    Else
                        'they will be set at the default value already '
                    End If
                End If
                If myWhereString = "" Then
                    ' The stored table name, suffix included, qualifies the field, while FixData
                    ' gets the stripped prefix. For example, table "STOCK_1", field QTY, "Greater
                    ' Than" and value 5 give " WHERE STOCK_1.QTY>" followed by FixData("5",
                    ' "STOCK", "QTY").
                    myWhereString = " WHERE " + newRowWhere("Table") + "." + newRowWhere("Act Name") + sCuOp + FixData(sCuVar, Split(newRowWhere("Table"), "_")(0), newRowWhere("Act Name"))
                    'if the table was extended then set the table to be the prefix same as the select
                Else
                    myWhereString = myWhereString + " AND " + newRowWhere("Table") + "." + newRowWhere("Act Name") + sCuOp + FixData(sCuVar, Split(newRowWhere("Table"), "_")(0), newRowWhere("Act Name"))
                    'if the table was extended then set the table to be the prefix same as the select
                End If

            Next i

        Catch ex As Exception
            ' Any error while reading or building the clause only shows a message, and a partly
            ' built clause stays in myWhereString.
            s3GBCode.cMsgBoxOK("OK", "There was an error generating the query", "Error", False, False)


        End Try


    End Sub

    Private Sub designPanel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles designPanel.Validated

    End Sub
    ''' <summary>
    ''' sender is late-bound, so Text and Name are read at run time. If reading Text throws or
    ''' returns an empty string, the help title is "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim strMyName As String
        Try
            strMyName = sender.text
        Catch
            strMyName = "Help"
        End Try
        If strMyName = "" Then strMyName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strMyName, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into children before handling each control, so nested controls at every depth get
    ''' DoHelp on MouseHover. The handler is added on every call, so running this twice attaches it
    ''' twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        Dim cont As System.Windows.Forms.Control
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                Me.ItterateControls(cont)
            End If
            Try
                'adds help requester to every item
                AddHandler cont.MouseHover, AddressOf DoHelp

            Catch

            End Try


        Next cont


    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub tabControlEdit_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabControlEdit.SelectedPageChanged
        ' The conditions list is refreshed each time the formulae tab is shown.
        If e.Page.Name = "tabPageFormulae" Then
            DisplayConditions()

        End If
    End Sub

    'sort by join ids
    Private Class LinkTableComparer
        Implements IComparer

        ''' <summary>
        ''' Both arguments are ArrayLists of Link. The method walks x from its last link backward
        ''' and, for each x link, walks y from its last link backward. It stops at the first y link
        ''' whose sTable1 or sTable2 equals that x link's sTable2. A match at x's last link returns
        ''' 0 if it was also y's last link and 1 otherwise. A match further back in x returns -1,
        ''' and no match returns 0. For example, x=[A-B] and y=[B-C] match at 0,0, giving 0.
        ''' </summary>
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim Xarr As ArrayList
            Xarr = CType(x, ArrayList)
            Dim Yarr As ArrayList
            Yarr = CType(y, ArrayList)

            Dim iXLevel, iYLevel As Integer
            iXLevel = 0
            iYLevel = 0
            Dim myLink1, myLink2 As Link
            Dim bFound As Boolean = False

            Do While iXLevel < Xarr.Count And Not bFound
                myLink2 = Xarr(Xarr.Count - 1 - iXLevel)
                iYLevel = 0
                Do While iYLevel < Yarr.Count And Not bFound
                    myLink1 = Yarr(Yarr.Count - 1 - iYLevel)
                    If myLink1.sTable1 = myLink2.sTable2 Or myLink1.sTable2 = myLink2.sTable2 Then
                        bFound = True
                    End If

                    If Not bFound Then
                        iYLevel += 1
                    End If
                Loop

                If Not bFound Then
                    iXLevel += 1
                End If
            Loop

            If bFound Then
                If iXLevel > 0 Then
                    Return -1
                ElseIf iYLevel = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Return 0
            End If


        End Function

    End Class

    'sort by join ids
    Private Class LinkIDComparer
        Implements IComparer

        ''' <summary>
        ''' Uses the same backward search as LinkTableComparer, but a match needs equal ID1 and
        ''' equal ID2. If either argument is Nothing the method returns 0, because the casts above
        ''' accept Nothing.
        ''' </summary>
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim Xarr As ArrayList
            Xarr = CType(x, ArrayList)
            Dim Yarr As ArrayList
            Yarr = CType(y, ArrayList)

            Dim iXLevel, iYLevel As Integer
            iXLevel = 0
            iYLevel = 0
            Dim myLink1, myLink2 As Link
            Dim bFound As Boolean = False
            If x Is Nothing Or y Is Nothing Then
                Return 0
            Else
                iYLevel = 0
                Do While iXLevel < Xarr.Count And Not bFound
                    myLink2 = Xarr(Xarr.Count - 1 - iXLevel)
                    iYLevel = 0
                    Do While iYLevel < Yarr.Count And Not bFound
                        myLink1 = Yarr(Yarr.Count - 1 - iYLevel)
                        If myLink1.ID1 = myLink2.ID1 And myLink1.ID2 = myLink2.ID2 Then
                            bFound = True
                        End If

                        If Not bFound Then
                            iYLevel += 1
                        End If
                    Loop

                    If Not bFound Then
                        iXLevel += 1
                    End If
                Loop

                If bFound Then
                    If iXLevel > 0 Then
                        Return -1
                    ElseIf iYLevel = 0 Then
                        Return 0
                    Else
                        Return 1
                    End If
                Else
                    Return 0
                End If
            End If


        End Function

    End Class

    Partial Public Class DataSet1
        Inherits System.Data.DataSet
        Implements DevExpress.Data.IDataDictionary

        Public Function GetDataSourceDisplayName() As String Implements DevExpress.Data.IDataDictionary.GetDataSourceDisplayName
            ' This display name is the same string that timerPreview_Tick sets as the report's
            ' DataMember.
            Return "Report Data"
        End Function
    End Class

    Private Sub barBttnThread_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barBttnThread.ItemClick
        ' Pausing switches designPanel to tab 0 and back to 1 so the preview is shown again with
        ' the rows loaded so far. blnUpdatingPreview is True only during that switch.
        blnPausePreview = Not (blnPausePreview)
        If blnPausePreview Then
            barBttnThread.Caption = "Resume Preview"
            blnUpdatingPreview = True
            designPanel.SelectedTabIndex = 0
            designPanel.SelectedTabIndex = 1
            blnUpdatingPreview = False
        Else
            barBttnThread.Caption = "Pause Preview"
        End If
    End Sub

    Private Sub timerPreview_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerPreview.Tick
        ' VB's / operator divides as floating point, so iRecPos 49 of iRecCount 200 shows 24.5,
        ' not 0.
        barProgressPreview.EditValue = (iRecPos / iRecCount) * 100

        ' Finishing means iRecPos has reached the last index (count - 1) or thread t has been
        ' aborted.
        If iRecPos = iRecCount - 1 Or t.ThreadState = Threading.ThreadState.Aborted Then
            timerPreview.Stop()
            barBttnThread.Enabled = False
            barProgressPreview.Enabled = False
            ' When blnCall is True the report is not rebound and no rows are removed.
            If Not blnCall Then
                myReport.DataSource = myReportSet
                myReport.DataMember = "Report Data"

                blnUpdatingPreview = True
                designPanel.SelectedTabIndex = 0
                designPanel.SelectedTabIndex = 1
                blnUpdatingPreview = False
                '  remove formula columns from mySelectTable
                'this is to run around the bug not being able to have a formula structure in the preview output
                Dim iR As Integer = 0
                Dim iFormID As Integer
                ' For each parameter formula ID, matching rows are removed from both tables. iR is
                ' decremented after RemoveAt so that the row shifting into that slot is still
                ' checked. The loop reuses the iAloop member.
                For iAloop = 0 To arrParamFormIDs.Count - 1
                    iFormID = arrParamFormIDs(iAloop)
                    iR = 0
                    Do While iR < myConstraintFieldTable.Rows.Count
                        If myConstraintFieldTable.Rows(iR)("Formula ID") = iFormID Then
                            myConstraintFieldTable.Rows.RemoveAt(iR)
                            iR -= 1
                        End If
                        iR += 1
                    Loop

                    iR = 0
                    Do While iR < mySelectTable.Rows.Count
                        If mySelectTable.Rows(iR)("Formula ID") = iFormID Then
                            mySelectTable.Rows.RemoveAt(iR)
                            iR -= 1
                        End If

                        iR += 1
                    Loop
                Next


            End If
        End If
    End Sub

End Class
