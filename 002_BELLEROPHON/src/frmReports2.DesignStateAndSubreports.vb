' Customises the report designer and saves subreport links. A static DevExpress filter-properties
' event hides a set of report properties. It is attached when a report loads and detached when the
' form is disposed. Designer state changes rebind the edited report to the shared data set,
' rebuild the editing panels and set the report title. SaveSubReports rewrites the database rows
' that tie each embedded subreport and its parameter or static values to the parent report. The
' parent's id is the first comma-separated part of the report's Tag.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Menu
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting
Imports BELLEROPHON.s3GBStandardTypes
Imports BELLEROPHON.s3GBCode

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for the static FilterControlProperties event. It strips these properties from the
    ''' list the filter editor offers. Each removal is guarded by Contains, so names missing from
    ''' the collection are skipped.
    ''' </summary>
    Public Sub OnFilterControlProperties(ByVal sender As Object, ByVal e As FilterControlPropertiesEventArgs)
        If e.Properties.Contains("Name") Then
            e.Properties.Remove("Name")
        End If
        If e.Properties.Contains("ExportOptions") Then
            e.Properties.Remove("ExportOptions")
        End If
        If e.Properties.Contains("CalculatedFields") Then
            e.Properties.Remove("CalculatedFields")
        End If
        If e.Properties.Contains("DataAdapter") Then
            e.Properties.Remove("DataAdapter")
        End If
        If e.Properties.Contains("DataMember") Then
            e.Properties.Remove("DataMember")
        End If
        If e.Properties.Contains("DataSource") Then
            e.Properties.Remove("DataSource")
        End If
        If e.Properties.Contains("DataSourceSchema") Then
            e.Properties.Remove("DataSourceSchema")
        End If
        If e.Properties.Contains("ExportOptions") Then
            e.Properties.Remove("ExportOptions")
        End If
        If e.Properties.Contains("FilterString") Then
            e.Properties.Remove("FilterString")
        End If
        If e.Properties.Contains("Parameters") Then
            e.Properties.Remove("Parameters")
        End If
        If e.Properties.Contains("RequestParameters") Then
            e.Properties.Remove("RequestParameters")
        End If
        If e.Properties.Contains("ScriptLanguage") Then
            e.Properties.Remove("ScriptLanguage")
        End If
        If e.Properties.Contains("ScriptReferences") Then
            e.Properties.Remove("ScriptReferences")
        End If
        If e.Properties.Contains("Scripts") Then
            e.Properties.Remove("Scripts")
        End If
        If e.Properties.Contains("Tag") Then
            e.Properties.Remove("Tag")
        End If
    End Sub

    Private Sub designPanel_Invalidated(ByVal sender As Object, ByVal e As InvalidateEventArgs) Handles designPanel.Invalidated

    End Sub
    ''' <summary>
    ''' The event is static, so its delegate would keep this form reachable after disposal.
    ''' Detaching here on Disposed prevents that. VB matches the new delegate to the attached one by
    ''' target and method.
    ''' </summary>
    Private Sub ReleaseFilterControlProperties(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler DevExpress.XtraReports.UI.XtraReport.FilterControlProperties, New FilterControlPropertiesEventHandler(AddressOf OnFilterControlProperties)
    End Sub
    Private Sub designPanel_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles designPanel.Layout

    End Sub
    ''' <summary>
    ''' Both Opened and Saved rebind the designer's report to myReportSet under the "Report Data"
    ''' member. The fuller rebuild runs only when the state's numeric value is 2.
    ''' </summary>
    Private Sub designPanel_ReportStateChanged(ByVal sender As Object, ByVal e As ReportStateEventArgs) Handles designPanel.ReportStateChanged
        If e.ReportState.ToString = "Opened" Or e.ReportState.ToString = "Saved" Then
            tabpageReportEdit.PageEnabled = True
            myReport = designPanel.Report
            myReport.DataSource = myReportSet
            myReport.DataMember = "Report Data"
            If e.ReportState = 2 Then

                ' Removing before adding keeps exactly one subscription, so repeated loads do not
                ' stack duplicate handlers.
                RemoveHandler DevExpress.XtraReports.UI.XtraReport.FilterControlProperties, New FilterControlPropertiesEventHandler(AddressOf OnFilterControlProperties)
                AddHandler DevExpress.XtraReports.UI.XtraReport.FilterControlProperties, New FilterControlPropertiesEventHandler(AddressOf OnFilterControlProperties)

                ' A Tag without a comma gets a "-1" id prefix, so later code can always split an
                ' id from a name. Example: "Sales" becomes "-1,Sales".
                If UBound(Split(myReport.Tag, ",")) = 0 Then
                    myReport.Tag = "-1," + myReport.Tag
                End If
                Me.barEditGridSize.Enabled = True
                BuildReport()

                pnlSelectionView.Visible = True
                pnlFormulaEdit.Visible = False
                Me.pnlFormulaNew.Enabled = True

                Dim arrReportName As Array
                arrReportName = Split(myReport.Tag, ",")
                ' Defaults the FROM clause when no query text has been built yet.
                If myFromString = "" Then
                    myFromString = " FROM "
                End If

                ' Loading counts as unmodified, so the steps above do not leave the report marked
                ' dirty.
                blnModified = False

                ' Mid starts just past the id and its comma, so a name containing commas stays
                ' whole. Example: "42,Sales, East" gives an id length of 2 and a start at position
                ' 4, which yields "Sales, East".
                If UBound(arrReportName) > 0 Then
                    lblReportName.Text = Mid(myReport.Tag, arrReportName(0).ToString.Length + 2)
                End If
            End If

            ' This runs for both Opened and Saved, so an untitled report always shows a
            ' placeholder name.
            If lblReportName.Text = "" Then
                lblReportName.Text = "New Report"
            End If
            RefreshFieldList()
        End If
        ' Edits in the designer trigger a recalculation of totals.
        If e.ReportState.ToString = "Changed" Then
            UpdateTotals()
        End If

        ' For this state value, only the data binding is refreshed, with no rebuild of panels or
        ' title.
        If e.ReportState = 1 Then
            myReport = designPanel.Report
            myReport.DataSource = myReportSet
            myReport.DataMember = "Report Data"
        End If


    End Sub
    ''' <summary>
    ''' Replaces every subreport row for the parent report with the current contents of
    ''' arrSubReports. The parent id is read from the Tag. A non-numeric first Tag part makes CLng
    ''' throw, which lands in the Catch.
    ''' </summary>
    Private Sub SaveSubReports()
        Dim intLoop As Integer
        Dim intLoop2 As Integer
        Dim intSatMaster As Object
        Dim rsTemp As ADODB.Recordset
        Dim strSQL As String
        Dim lngNewSeed As Long
        Dim lngSatSub As Long
        Dim arrTemp As Array
        Dim mySub As frmReports2.mySubreport
        Try
            intLoop = 0
            intLoop2 = 0
            intSatMaster = CLng(Split(myReport.Tag, ",")(0))
            If Not intSatMaster Is Nothing Then
                rsTemp = New ADODB.Recordset
                strSQL = "SELECT SYSREPORTSUBS FROM agREPORTSUBS WHERE iPARENTREPORT=" & intSatMaster.ToString
                rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                ' Parameter rows are found through the existing subreport rows, so they must be
                ' deleted before those rows are removed below.
                If rsTemp.RecordCount > 0 Then
                    rsTemp.MoveFirst()
                    Do While Not rsTemp.EOF
                        myExecString = "DELETE FROM agREPORTSUBPARAM WHERE SYSREPORTSUBS=" + rsTemp.Fields.Item("SYSREPORTSUBS").Value.ToString
                        myExec.Connection = myDad.myOleConnection
                        myExec.CommandText = myExecString
                        myExec.ExecuteNonQuery()
                        rsTemp.MoveNext()
                    Loop
                End If
                rsTemp.Close()

                myExecString = "DELETE FROM agREPORTSUBS WHERE iPARENTREPORT=" & intSatMaster.ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                For intLoop = 0 To arrSubReports.Count - 1
                    'foreach subreport
                    mySub = arrSubReports.Item(intLoop)
                    ' Each new row gets its own key from GetNewSeed. This key links the parameter
                    ' and static rows inserted for this subreport.
                    lngNewSeed = GetNewSeed(myDad)
                    lngSatSub = 0
                    ' The subreport's own report id also comes from the first part of its Tag.
                    lngSatSub = CLng(Split(mySub.ReportSource.Tag, ",")(0))
                    ' String values pass through CheckString before being placed inside quoted SQL
                    ' literals.
                    myExecString = "INSERT INTO agREPORTSUBS (SYSREPORTSUBS, SYSREPORTS, sCONTROLNAME, iPARENTREPORT) VALUES (" & lngNewSeed.ToString & "," & lngSatSub.ToString & ",'" & CheckString(mySub.Name) & "'," & intSatMaster.ToString & ")"
                    myExec.Connection = myDad.myOleConnection
                    myExec.CommandText = myExecString
                    myExec.ExecuteNonQuery()
                    For intLoop2 = 0 To (mySub.ReportSource.CalculatedFields.Count - 1)

                        Dim strTemp As String
                        ' Each calculated field's DisplayName is a comma-separated record. A first
                        ' token of "Parameter" produces a parameter row; any other first token
                        ' produces a static-value row.
                        strTemp = mySub.ReportSource.CalculatedFields(intLoop2).DisplayName
                        If Split(strTemp, ",")(0) = "Parameter" Then
                            Dim SC As s3GBCode.Parameter
                            SC = GetParameter(mySub.ReportSource.CalculatedFields.Item(intLoop2).DisplayName)
                            arrTemp = Split(mySub.ReportSource.CalculatedFields.Item(intLoop2).DisplayName, ",")
                            ' The second token is the parameter id. Example: "Parameter,7,…"
                            ' stores 7 in SYSREPORTPARAMETERS, while the type and value come from
                            ' GetParameter.
                            myExecString = "INSERT INTO agREPORTSUBPARAM (SYSREPORTSUBPARAM, SYSREPORTSUBS, SYSREPORTPARAMETERS, sVALTYPE, sVAL) VALUES (" & GetNewSeed(myDad).ToString & "," & lngNewSeed.ToString & "," & CLng(arrTemp(1)).ToString & ",'" & CheckString(SC.sType) & "','" & CheckString(SC.sValue) & "')"
                            myExec.Connection = myDad.myOleConnection
                            myExec.CommandText = myExecString
                            myExec.ExecuteNonQuery()
                        Else
                            ''''make static params
                            Dim ST As StaticValue
                            ST = New StaticValue

                            arrTemp = Split(strTemp, ",")
                            ' For static values, the fourth token is stored as the value type and
                            ' the fifth as the value. Example: "X,3,a,Text,Hi" stores id 3, type
                            ' "Text" and value "Hi".
                            myExecString = "INSERT INTO agREPORTSUBSTATIC (SYSREPORTSUBSTATIC, SYSREPORTSUBS, SYSREPORTSTATIC, sVAL, sVALTYPE) VALUES (" & GetNewSeed(myDad).ToString & "," & lngNewSeed.ToString & "," & CLng(arrTemp(1)).ToString & ",'" & CheckString(arrTemp(4).ToString) & "','" & CheckString(arrTemp(3).ToString) & "')"
                            myExec.Connection = myDad.myOleConnection
                            myExec.CommandText = myExecString
                            myExec.ExecuteNonQuery()
                        End If
                    Next
                Next
            End If


        Catch ex As Exception
            ' The message wording follows the subreport count. Statements already executed before
            ' the error stay applied, and no exception is raised further.
            If (arrSubReports.Count > 1) Then

                cMsgBoxOK("OK", "There was an error saving the subreports.", "Error", False, False)

            Else

                cMsgBoxOK("OK", "There was an error saving the subreport.", "Error", False, False)

            End If
        End Try
    End Sub

End Class
