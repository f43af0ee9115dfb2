' Supplies the report designer with display names for the nested "Report Data" members, takes over
' the designer's new, open, save and save-as commands, defines a bracket record ordered by nesting
' level, and provides a subreport control that passes values from its parent report into the
' subreport at print time. The command handler works through the owning frmReports2 (myMum): it
' calls that form's save routines in a fixed order and reads the outcome of frmReportDialog back
' through its public rDiagResult field. Before each print of a subreport, the control looks up the
' parent report's current column values under the same "Relation ..." member paths that
' GetObjectDisplayName names. It packs those values into Parameter and StaticValue arrays and
' hands them, with two open database connections, to OpenSubReport.
Imports System.Data
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Design
Imports DevExpress.Utils
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.ComponentModel.Design.Serialization
Imports System.Drawing.Design
Imports System.Windows.Forms.Design


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    Partial Public Class DataSet1
        Inherits System.Data.DataSet
        Implements DevExpress.Data.IDataDictionary

        ''' <summary>
        ''' Splits the member path on dots and decides by segment count; any path not under "Report
        ''' Data", or matching none of the patterns below, gets Nothing instead of a name.
        ''' </summary>
        Public Function GetObjectDisplayName(ByVal dataMember As String) As String Implements DevExpress.Data.IDataDictionary.GetObjectDisplayName
            If Not dataMember.StartsWith("Report Data") Then
                Return Nothing
            End If
            Dim sData() As String = Split(dataMember, ".")
            ' The case value is the number of dots, so Case 0 is the root alone and Case 3 is a
            ' four-segment path.
            Select Case sData.Length - 1
                Case 0
                    If (sData(0)) = "Report Data" Then
                        Return sData(0)
                    Else
                        Return Nothing
                    End If
                ' A category node: Mid from position 10 drops the nine characters of "Relation ",
                ' so "Report Data.Relation Fields" shows as "Fields"; a "#" segment returns
                ' Nothing.
                Case 1
                    If sData(1) <> "#" Then
                        If sData(1).ToString.StartsWith("Relation") Then
                            Return Mid(sData(1).ToString, 10)
                        Else
                            Return Nothing
                        End If
                    Else
                        Return Nothing
                    End If
                Case 2
                    If sData(1).ToString = "Relation Fields" Then
                        If sData(2).ToString.StartsWith("Relation") Then
                            ' The start position skips the first two segments, both dots and the
                            ' nine-character "Relation " prefix: for "Report Data.Relation
                            ' Fields.Relation Name" it is 11 + 1 + 15 + 11 = 38, where "Name"
                            ' begins.
                            Return Mid(dataMember, sData(0).ToString.Length + 1 + sData(1).ToString.Length + 11)
                        Else
                            Return Nothing
                        End If
                    ElseIf sData(1).ToString = "Relation Running Totals " Or sData(1).ToString = "Relation Static " Then
                        If sData(2) <> "#" Then
                            ' Skipping the first two segments and both dots leaves the whole third
                            ' segment with its marker, so "Report Data.Relation Static .@Rate"
                            ' shows as "@Rate" (11 + 1 + 16 + 2 = 30).
                            Return Mid(dataMember, sData(0).ToString.Length + 1 + sData(1).ToString.Length + 2)
                        Else
                            Return Nothing
                        End If
                    ElseIf sData(1).ToString = "Relation Formulae " Then
                        If sData(2) <> "#" Then
                            ' Formula members whose third segment ends in "*False" get no display
                            ' name, unlike running totals and statics.
                            If sData(2).ToString.EndsWith("*False") Then
                                Return Nothing
                            Else
                                Return Mid(dataMember, sData(0).ToString.Length + 1 + sData(1).ToString.Length + 2)
                            End If
                        Else
                            Return Nothing
                        End If
                    Else
                        Return Nothing
                    End If
                Case 3
                    If sData(1) = "Relation Fields" Then
                        If sData(3) = "#" Then
                            Return Nothing
                        Else
                            ' The offset covers three segments and three dots, so the result
                            ' begins at the fourth segment; a fourth segment of "#" gets Nothing.
                            Return Mid(dataMember, sData(0).ToString.Length + 1 + sData(1).ToString.Length + 1 + sData(2).ToString.Length + 2)
                        End If
                    Else
                        Return Nothing
                    End If
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    ''' <summary>
    ''' Designer command handler bound to one design panel; it needs the main form and the reports
    ''' form because it calls the latter's save routines and passes both forms to frmReportDialog.
    ''' </summary>
    Public Class myCommandHandler
        Implements ICommandHandler

        Private myDad As frmBellerophon
        Private myMum As frmReports2

        ''' <summary>
        ''' Result text from frmReportDialog; the dialog receives this handler as myUncle, and the
        ''' value is read only after ShowDialog returns, where it is checked against "Cancel", "Save
        ''' Overwrite", any "Save" prefix and "Opened".
        ''' </summary>
        Public rDiagResult As String
        ''' <summary>
        ''' True while a save prompted by New or Open is running, so the nested SaveFileAs call
        ''' skips the prompt and a cancel inside it can be passed back.
        ''' </summary>
        Private blnHandling As Boolean = False
        ''' <summary>
        ''' Set when the nested save-as is cancelled; makes the outer New or Open call skip its
        ''' action once, and is then cleared.
        ''' </summary>
        Private blnCancel As Boolean = False

        Dim panel As DevExpress.XtraReports.UserDesigner.XRDesignPanel
        ''' <summary>
        ''' Keeps the panel whose ReportState is updated, separate from myMum.designPanel, which is
        ''' used for the report and tab checks.
        ''' </summary>
        Sub New(ByVal panel As DevExpress.XtraReports.UserDesigner.XRDesignPanel, ByVal frmMain As frmBellerophon, ByVal frmReport As frmReports2)
            Me.panel = panel
            myDad = frmMain
            myMum = frmReport
        End Sub

        ''' <summary>
        ''' Returns without setting handled for commands that CanHandleCommand rejects.
        ''' </summary>
        Public Sub HandleCommand(ByVal command As DevExpress.XtraReports.UserDesigner.ReportCommand, ByVal args() As Object, ByRef handled As Boolean) Implements DevExpress.XtraReports.UserDesigner.ICommandHandler.HandleCommand
            If Not (CanHandleCommand(command)) Then
                Return
            End If
            'Ask whether to save the current report before starting or opening another one.
            If command = ReportCommand.NewReport Or command = ReportCommand.OpenFile Then
                ' The display name comes from the second comma field of the report's Tag, else
                ' from the report's Name; with a Tag of "12,Sales" the prompt names "Sales".
                If myMum.designPanel.Report IsNot Nothing And Not blnHandling Then
                    Dim strRepName As String = ""
                    Dim rDisplayName() As String = Split(CType(myMum.designPanel.Report, DevExpress.XtraReports.UI.XRControl).Tag, ",")
                    If rDisplayName.Length > 1 Then
                        strRepName = rDisplayName(1)
                    Else
                        strRepName = myMum.designPanel.Report.Name
                    End If
                    Dim saveArgs(0) As Array
                    If strRepName = "" Then
                        If cMsgBox("Yes", "No", "Do you want to save any changes to the report?", "Save Report") = 1 Then
                            blnHandling = True
                            ' Recursive call: because blnHandling is now True, the inner
                            ' SaveFileAs skips this prompt, and a cancel in its dialog sets
                            ' blnCancel, which the outer call checks below.
                            HandleCommand(ReportCommand.SaveFileAs, saveArgs, False)
                        End If
                    Else
                        If cMsgBox("Yes", "No", "Do you want to save any changes to " & strRepName & "?", "Save Report") = 1 Then
                            blnHandling = True
                            HandleCommand(ReportCommand.SaveFileAs, saveArgs, False)
                        End If
                    End If

                End If
                ' Cleared only after the nested call returns, so the inner call still sees True
                ' when it copies blnHandling into blnCancel.
                blnHandling = False
            End If

            ' Trace: on Open the prompt returns 1, then the user cancels Save As; blnCancel
            ' becomes True, the open dialog never shows, and the Else branch clears the flag for
            ' the next command.
            If Not (blnCancel) Then
                Select Case command
                    Case ReportCommand.NewReport
                        myMum.designPanel.SelectedTabIndex = 0
                        myMum.designPanel.OpenReport(New DevExpress.XtraReports.UI.XtraReport)
                        myMum.blnExistingReport = False
                        panel.ReportState = DevExpress.XtraReports.UserDesigner.ReportState.Opened
                    Case ReportCommand.SaveFile

                        Dim blnDocument As Boolean = False

                        If Not myMum.designPanel.SelectedTabIndex = 0 Then
                            blnDocument = True
                        End If

                        ' blnSaving brackets the save routines, which run in this fixed order;
                        ' success is reported only when blnSelectionSaveFailed is False, and the
                        ' panel state is left unchanged here.
                        myMum.blnSaving = True
                        myMum.SaveReport()
                        myMum.SaveTotalsAndFormulas()
                        myMum.SaveReportSelection()
                        myMum.SaveParameters()
                        myMum.SaveReportStatic()
                        myMum.SaveSubReports()
                        If Not myMum.blnSelectionSaveFailed Then cMsgBoxOK("OK", "Report Saved Successfully", "Report Saved")
                        myMum.blnSaving = False

                    Case ReportCommand.SaveFileAs

                        Dim blnDocument As Boolean = False

                        If Not myMum.designPanel.SelectedTabIndex = 0 Then
                            blnDocument = True
                        End If

                        Dim myDialog As New frmReportDialog
                        myDialog.sDiagType = "SaveFileAs"
                        myDialog.myDad = myDad
                        myDialog.myMum = myMum
                        myDialog.myUncle = Me
                        myDialog.ShowDialog()

                        ' A "Save Overwrite" result marks the report as existing; any other "Save"
                        ' result marks it as new before the same save sequence runs.
                        If Not rDiagResult = "Cancel" Then
                            If rDiagResult = "Save Overwrite" Then
                                myMum.blnExistingReport = True
                            Else
                                myMum.blnExistingReport = False
                            End If
                            If rDiagResult.StartsWith("Save") Then
                                myMum.blnSaving = True
                                myMum.SaveReport()
                                myMum.SaveTotalsAndFormulas()
                                myMum.SaveReportSelection()
                                myMum.SaveParameters()
                                myMum.SaveReportStatic()
                                myMum.SaveSubReports()
                                ' Only a save with no selection failure marks the panel as Saved.
                                If Not myMum.blnSelectionSaveFailed Then panel.ReportState = DevExpress.XtraReports.UserDesigner.ReportState.Saved
                                myMum.blnSaving = False
                                If Not myMum.blnSelectionSaveFailed Then cMsgBoxOK("OK", "Report Saved Successfully", "Report Saved")
                            End If
                        Else
                            ' A cancel carries over only when this is the nested call from New or
                            ' Open; a direct Save As cancel leaves blnCancel False.
                            blnCancel = blnHandling
                        End If

                    Case ReportCommand.OpenFile
                        Dim myDialog As New frmReportDialog
                        myDialog.sDiagType = "OpenFile"
                        myDialog.myDad = myDad
                        myDialog.myMum = myMum
                        myDialog.myUncle = Me

                        myDialog.ShowDialog()
                        ' Any result other than "Opened" leaves the flags and the panel state as
                        ' they were.
                        If rDiagResult = "Opened" Then
                            myMum.blnExistingReport = True
                            panel.ReportState = DevExpress.XtraReports.UserDesigner.ReportState.Opened
                        End If

                End Select 'command

            Else
                blnCancel = False
            End If
            ' Reached for every accepted command, including a skipped New or Open and Exit, which
            ' matches no case above and so is only marked handled.
            handled = True

        End Sub

        ''' <summary>
        ''' Accepts exactly five commands and declines all others.
        ''' </summary>
        Public Function CanHandleCommand(ByVal command As DevExpress.XtraReports.UserDesigner.ReportCommand) As Boolean Implements DevExpress.XtraReports.UserDesigner.ICommandHandler.CanHandleCommand
            Select Case command
                Case ReportCommand.NewReport, ReportCommand.OpenFile, ReportCommand.SaveFile, ReportCommand.SaveFileAs, ReportCommand.Exit
                    Return True
                Case Else
                    Return False
            End Select

        End Function
    End Class

    ''' <summary>
    ''' Record of one bracket entry; arrays of it sort by Level in ascending order because CompareTo
    ''' compares only Level.
    ''' </summary>
    Public Structure Bracket
        Implements System.IComparable

        Friend Value As Double
        Friend Position As Integer
        Friend sEq As String
        Friend Length As Integer
        Friend Level As Integer
        Friend Complete As Boolean

        ''' <summary>
        ''' Casts obj to Bracket, so comparing against an object of another type throws.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
            Return Level.CompareTo(CType(obj, Bracket).Level)
        End Function
    End Structure

    <DevExpress.XtraReports.XRDesigner("BELLEROPHON.frmReports2+mySubreportDesigner, BELLEROPHON")> _
    Partial Public Class mySubreport
        Inherits DevExpress.XtraReports.UI.XRSubreport

        Public myMain As frmBellerophon
        Public myMum As frmReports2


        ''' <summary>
        ''' Shadows the base ReportSource to attach a repx editor for the property grid, while reads
        ''' and writes still go through the XRSubreport base property.
        ''' </summary>
        <Editor(GetType(ReportSourceRepxEditor), GetType(UITypeEditor)), _
        TypeConverter(GetType(System.ComponentModel.TypeConverter))> _
        Public Shadows Property ReportSource() As XtraReport
            Get
                Return CType(MyBase.ReportSource, XtraReport)
            End Get
            Set(ByVal Value As XtraReport)
                MyBase.ReportSource = CType(Value, XtraReport)
            End Set
        End Property

        ''' <summary>
        ''' Each of these three functions reads one value from the same registry key and falls back
        ''' to a fixed default when that value is absent.
        ''' </summary>
        Private Function GetDATABASE() As String
            Dim sDATA As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "NAME", Nothing)
            If sDATA Is Nothing Then
                sDATA = "S3MS"
            End If
            Return sDATA
        End Function

        Private Function GetUserName() As String
            Dim sUserName As String
            sUserName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "PrintUser", Nothing)
            If sUserName Is Nothing Then
                sUserName = "S3MS"
            End If
            Return sUserName
        End Function

        Private Function GetUserPass() As String
            Dim sUserPass As String
            sUserPass = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "PrintPass", Nothing)
            If sUserPass Is Nothing Then
                sUserPass = "S3MS"
            End If
            Return sUserPass
        End Function

        ''' <summary>
        ''' Runs before each print of the subreport, so the values are taken from whichever row the
        ''' root report is on at that moment.
        ''' </summary>
        Private Sub SubReport_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) _
            Handles Me.BeforePrint

            ' The subreport's calculated fields decide what is passed: each field's DisplayName is
            ' a comma list whose first entry is "Parameter" or some other tag.
            Dim calcsX As CalculatedFieldCollection = Me.ReportSource.CalculatedFields
            Dim partRepX As XtraReport = Me.ReportSource

            Dim parentx As Object = sender.parent
            Do Until parentx.Parent Is Nothing
                parentx = parentx.Parent
            Loop

            Dim reportx As XtraReport = Me.RootReport

            Dim sUName As String = GetUserName()
            Dim sUPass As String = GetUserPass()

            Dim connx As New ADODB.Connection
            Dim connyO As New OleDb.OleDbConnection

            Try

                ' Both connections use the same string, built from the registry credentials, with
                ' the password decrypted, plus the server and database constants.
                connx.ConnectionString = "Provider=sqloledb;" & _
                            "User ID=" & sUName & "; pwd=" & Decrypt(sUPass) & "; Data Source =" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"

                connyO.ConnectionString = "Provider=sqloledb;" & _
                            "User ID=" & sUName & "; pwd=" & Decrypt(sUPass) & "; Data Source =" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"

                connx.Open()
                connyO.Open()
                Dim paramsx As Parameter()
                Dim staticsx As StaticValue()

                Dim paramsCalcs As New ArrayList
                Dim staticCalcs As New ArrayList
                ' Fields tagged "Parameter" go to paramsCalcs and all other fields go to
                ' staticCalcs, keeping their order so that index a lines up with the arrays below.
                For a As Integer = 0 To calcsX.Count - 1
                    If Split(calcsX.Item(a).DisplayName, ",")(0) = "Parameter" Then
                        paramsCalcs.Add(calcsX.Item(a))
                    Else
                        staticCalcs.Add(calcsX.Item(a))
                    End If
                Next
                ' When there are no fields of a kind, ReDim to -1 yields an empty array rather
                ' than failing.
                ReDim paramsx(paramsCalcs.Count - 1)
                ReDim staticsx(staticCalcs.Count - 1)

                'Update the SubReport's parameters with the set to the Report's value.
                Dim sPVal As Object = Nothing
                Dim dataP As DataSet1 = CType(reportx.DataSource, DataSet1)

                For a As Integer = 0 To paramsCalcs.Count - 1 Step 1

                    Dim cfx As CalculatedField = CType(paramsCalcs.Item(a), CalculatedField)
                    sPVal = Nothing
                    Dim px As Parameter = GetParameter(cfx.DisplayName)
                    ' The kind picks the member path, matching the paths named by
                    ' GetObjectDisplayName: a Field with px.sValue "Qty" reads "Relation
                    ' Fields.Relation Qty", and a Formula reads "Relation Formulae .*Qty". Missing
                    ' values become "" for fields and statics and "0" for totals and formulas; an
                    ' unknown kind leaves sActValue unchanged.
                    Select Case px.sType
                        Case "Field"
                            sPVal = reportx.GetCurrentColumnValue("Relation Fields." & "Relation " & px.sValue)

                            If Not sPVal Is Nothing Then
                                px.sActValue = sPVal.ToString
                            Else
                                px.sActValue = ""
                            End If
                        Case "Running Total"
                            sPVal = reportx.GetCurrentColumnValue("Relation Running Totals ." & "#" & px.sValue)
                            If Not sPVal Is Nothing Then
                                px.sActValue = sPVal.ToString
                            Else
                                px.sActValue = "0"
                            End If
                        Case "Formula"
                            sPVal = reportx.GetCurrentColumnValue("Relation Formulae ." & "*" & px.sValue)
                            If Not sPVal Is Nothing Then
                                px.sActValue = sPVal.ToString
                            Else
                                px.sActValue = "0"
                            End If
                        Case "Static Value"
                            sPVal = reportx.GetCurrentColumnValue("Relation Static ." & "@" & px.sValue)
                            If Not sPVal Is Nothing Then
                                px.sActValue = sPVal.ToString
                            Else
                                px.sActValue = ""
                            End If
                    End Select
                    paramsx(a) = px
                Next


                Dim temprowX As DataRowView = CType(reportx.GetCurrentRow, DataRowView)

                'Update the SubReport's static values.
                For a As Integer = 0 To staticCalcs.Count - 1 Step 1
                    sPVal = Nothing
                    Dim cfx As CalculatedField = CType(staticCalcs.Item(a), CalculatedField)

                    Dim sv As New StaticValue
                    ' A static field's DisplayName holds the ID, Name, kind and source name in
                    ' entries 1 to 4: "S,7,Rate,Running Total,Sum1" gives ID "7" and Name "Rate",
                    ' and reads "Relation Running Totals .#Sum1".
                    sv.ID = Split(cfx.DisplayName, ",")(1)
                    sv.Name = Split(cfx.DisplayName, ",")(2)

                    Dim sString As String = ""

                    ' Uses the same kinds and defaults as for parameters; an unknown kind leaves
                    ' sv.Value unset.
                    Select Case Split(cfx.DisplayName, ",")(3)
                        Case "Field"
                            sString = "Relation Fields." & "Relation " & Split(cfx.DisplayName, ",")(4)
                            sPVal = reportx.GetCurrentColumnValue(sString)
                            If Not sPVal Is Nothing Then
                                sv.Value = sPVal.ToString
                            Else
                                sv.Value = ""
                            End If
                        Case "Running Total"
                            sString = "Relation Running Totals ." & "#" & Split(cfx.DisplayName, ",")(4)
                            sPVal = reportx.GetCurrentColumnValue(sString)
                            If Not sPVal Is Nothing Then
                                sv.Value = sPVal.ToString
                            Else
                                sv.Value = "0"
                            End If
                        Case "Formula"
                            sString = "Relation Formulae ." & "*" & Split(cfx.DisplayName, ",")(4)
                            sPVal = reportx.GetCurrentColumnValue(sString)
                            If Not sPVal Is Nothing Then
                                sv.Value = sPVal.ToString
                            Else
                                sv.Value = "0"
                            End If
                        Case "Static Value"
                            sString = "Relation Static ." & "@" & Split(cfx.DisplayName, ",")(4)
                            sPVal = reportx.GetCurrentColumnValue(sString)
                            If Not sPVal Is Nothing Then
                                sv.Value = sPVal.ToString
                            Else
                                sv.Value = ""
                            End If
                    End Select
                    staticsx(a) = sv
                Next

                ' OpenSubReport runs only when the subreport's source carries a Tag; the
                ' connections are opened either way.
                If Me.ReportSource.Tag <> "" Then
                    OpenSubReport(Me.ReportSource, paramsx, staticsx, connx, connyO)
                End If

                connx.Close()
                connyO.Close()

            Catch ex As Exception
                ' Any failure while connecting, collecting values or opening the subreport ends in
                ' this one message, without the exception text.
                cMsgBoxOK("OK", "There was an error opening a subreport.", "Error")
            End Try

        End Sub

    End Class



End Class
