' Declares the value types that describe report formulas, if-statements, fields, table links and
' running totals, plus the design-time pieces for subreports. The subreport designer registers an
' action list whose ReportSource property is edited by ReportSourceRepxEditor. That editor opens a
' modal frmReportsSub wired to the subreport's main and report forms. At run time,
' mySubreport.OpenSubReport loads a report into a fresh frmReports2 on the caller's connections.
' It then appends each complete parameter as a constraint and select row, overwrites matching
' static values and previews the result.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports DevExpress.XtraReports.UI
Imports ADODB
Imports System.Math
Imports System.ComponentModel.Design
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports
Imports System.Drawing.Design
Imports System.ComponentModel


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region "Decls"

    ''' <summary>
    ''' The branch result of a formula or if-statement, which can come from a literal value, a
    ''' field, a running total, a formula ID or a static value.
    ''' </summary>
    Public Structure ifThen
        Friend ifValue As String
        Friend ifField As Field
        Friend ifTotal As RunningTotal
        Friend ifFormula As Long
        Friend ifStatic As StaticValue

        Public iTempFormula As Long

    End Structure

    ''' <summary>
    ''' A formula is a named list of Operation entries plus the ifThen it yields, along with its
    ''' text and SQL forms.
    ''' </summary>
    Public Structure Formula
        Friend FormulaName As String
        Friend Operations As ArrayList
        Friend sThen As ifThen

        Friend sText As String
        Friend sSQL As String
        Friend blnFormulaThenMod As Boolean

    End Structure

    ''' <summary>
    ''' One step of a formula: an operand (field, total, nested formula or static value), optional
    ''' brackets around it and a condition.
    ''' </summary>
    Public Structure Operation
        Friend Number As String
        Friend Text As String
        Friend Field As Field
        Friend Total As RunningTotal
        Friend myFormula As DocFormula
        Friend m As String
        Friend LBracket As Boolean
        Friend RBracket As Boolean
        Friend Condition As String

        Friend opStaticValue As StaticValue

    End Structure

    ''' <summary>
    ''' Conditions holds the statement's branches and sElse holds the fallback result.
    ''' </summary>
    Public Structure IfStatement
        Friend StatementName As String
        Friend Conditions As ArrayList
        Friend sElse As ifThen

        Friend blnStatementElseMod As Boolean
    End Structure

    Public Structure DocFormula
        Friend Formula As Formula
        Friend Value As Object
        Friend Statement As IfStatement
        Friend ID As Long
        Friend Visible As Boolean
        Friend topFormula As Long
    End Structure

    Public Structure Field
        Friend ActName As String
        Friend Name As String
        Friend Table As String
        Friend sFrTable As String
        Friend iFieldID As Long
    End Structure

    ''' <summary>
    ''' Extends Field with parameter settings: whether to add a parameter, whether it chains, the
    ''' formula IDs involved and a link ID.
    ''' </summary>
    Public Structure PrintField
        Friend ActName As String
        Friend Name As String
        Friend Table As String
        Friend sFrTable As String
        Friend iFieldID As Long
        Friend ParameterToAdd As Boolean
        Friend blnParameterChain As Boolean
        Friend arrParamFormIDs As ArrayList
        Friend iLinkID As Long
    End Structure

    Public Structure FormulaField
        Friend FormulaID As Long
        Friend fField As Field
    End Structure

    ''' <summary>
    ''' A join between two table/field pairs, with per-side select-all flags and the join type in
    ''' sJoin.
    ''' </summary>
    Public Structure Link
        Friend sTable1 As String
        Friend sField1 As String
        Friend sTable2 As String
        Friend sField2 As String
        Friend bSelectAll1 As Boolean
        Friend bSelectAll2 As Boolean
        Friend sJoin As String
        Friend ID1 As Long
        Friend ID2 As Long
        Friend sFrField As String
    End Structure

    ''' <summary>
    ''' Reset and evaluation each use a type plus a field, group or formula, so a total can restart
    ''' and count on different triggers.
    ''' </summary>
    Public Structure RunningTotal
        Friend Field As String
        Friend FrField As String
        Friend Table As String
        Friend FormulaName As String
        Friend iFieldID As Long
        Friend iFormulaID As Long
        Friend Type As String
        Friend ResetType As String
        Friend ResetField As Field
        Friend ResetGroup As String
        Friend ResetFormula As Long
        Friend EvalType As String
        Friend EvalField As Field
        Friend EvalGroup As String
        Friend EvalFormula As Long
    End Structure

    ''' <summary>
    ''' Pairs a RunningTotal definition with its accumulated value and the eval and reset values
    ''' seen so far.
    ''' </summary>
    Public Structure ReportTotal
        Friend rTotal As RunningTotal
        Friend Value As Double
        Friend List As ArrayList
        Friend arrEvalGroupVals As ArrayList
        Friend EvalFieldVal As String
        Friend EvalFormulaVal As String
        Friend arrResetGroupVals As ArrayList
        Friend ResetFieldVal As String
        Friend ResetFormulaVal As String
    End Structure

#End Region

    Public Class ReportSourceRepxEditor
        Inherits UITypeEditor

        Public mySubRepEdit As mySubRepSource
        Public sSubName As String

        ''' <summary>
        ''' The returned object is the mySubRepEdit field as it stands after the dialog closes, and
        ''' the dialog receives this editor as myCaller. Without a mySubreport instance, or if
        ''' either form reference is Nothing, the incoming value is returned unchanged and no dialog
        ''' appears.
        ''' </summary>
        Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal objValue As Object) As Object

            Dim myDad As frmBellerophon = Nothing
            Dim myMum As frmReports2 = Nothing

            mySubRepEdit = TryCast(objValue, mySubRepSource)

            ' The subreport's own ReportSource takes precedence over the value passed in by the
            ' property grid.
            If TypeOf context.Instance Is mySubreport Then
                Dim s As mySubreport = CType(context.Instance, mySubreport)
                mySubRepEdit = CType(s.ReportSource, mySubRepSource)
                myDad = s.myMain
                myMum = s.myMum
            End If

            ' The dialog needs both forms, so it is shown only when the subreport supplied them.
            If Not provider Is Nothing And Not myDad Is Nothing And Not myMum Is Nothing Then
                Try
                    Dim myInsert As New frmReportsSub
                    myInsert.myDad = myDad
                    myInsert.myMum = myMum
                    myInsert.myCaller = Me
                    myInsert.ShowDialog()
                Catch ex As Exception
                    ' A failure while showing the dialog is swallowed and the current source is
                    ' returned.
                    Return mySubRepEdit
                End Try
            End If

            Return mySubRepEdit
        End Function

        Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal 'true modal dialog
        End Function

    End Class

    Public Class MySubreportDesignerActionList1 : Inherits XRSubReportDesignerActionList
        Public Sub New(ByVal designer As XRControlDesigner)
            MyBase.New(designer)
        End Sub

        ''' <summary>
        ''' Shadows the base property only to attach ReportSourceRepxEditor, so the smart tag opens
        ''' the custom dialog. Get and Set pass straight through to the base.
        ''' </summary>
        <TypeConverter(GetType(TypeConverter)), Editor(GetType(ReportSourceRepxEditor), GetType(UITypeEditor))> _
        Public Shadows Property ReportSource() As XtraReport
            Get
                Return MyBase.ReportSource
            End Get
            Set(ByVal Value As XtraReport)
                MyBase.ReportSource = Value
            End Set
        End Property

    End Class


    Public Class mySubreportDesigner : Inherits SubreportDesigner

        ''' <summary>
        ''' MyBase is not called, so this action list is added in place of the base designer's lists
        ''' rather than alongside them.
        ''' </summary>
        Protected Overrides Sub RegisterActionLists(ByVal list As DesignerActionListCollection)
            list.Add(New MySubreportDesignerActionList1(Me))
        End Sub
    End Class

    Partial Public Class mySubreport : Inherits XRSubreport

        Private sysMain As frmBellerophon = New frmBellerophon

        ''' <summary>
        ''' Opens a report in a new frmReports2 that uses the given ADO and OLE DB connections, with
        ''' blnCall set and blnPrint cleared. BuildReport runs first, parameter rows and static
        ''' values are added next, and PreviewReport runs last so the preview sees them. Any
        ''' exception ends in a generic error message and nothing is rethrown.
        ''' </summary>
        Private Sub OpenSubReport(ByVal myRepOpen As XtraReport, ByVal arrParam As Array, ByVal arrStatic As Array, _
                                              ByVal repConnection As ADODB.Connection, ByVal repOleconnection As OleDb.OleDbConnection)

            Dim myMum As frmReports2

            Dim myRow, myRow2, myTempRow, myTempRow2 As DataRow
            Dim iCount As Integer
            Dim blnNull As Boolean
            Dim arrFormulaIDs As ArrayList

            Dim lFormulaID As Integer

            Try

                myMum = New frmReports2
                myMum.myDad = New frmBellerophon
                myMum.myDad.myConnection = repConnection
                myMum.myDad.myOleConnection = repOleconnection
                myMum.blnCall = True
                myMum.blnPrint = False

                myMum.myReport = myRepOpen

                myMum.BuildReport()

                blnNull = False

                iCount = 0

                arrFormulaIDs = New ArrayList

                ' Each parameter is turned into a paired constraint row and select row that share
                ' one Formula ID.
                Do While iCount < arrParam.Length And blnNull = False
                    Dim myParameter As Parameter = arrParam(iCount)

                    ' A parameter is skipped unless all five of its fields are set.
                    If Not myParameter.sActField Is Nothing And Not myParameter.sOperation Is Nothing And Not myParameter.sTable Is Nothing _
                    And Not myParameter.sActValue Is Nothing And Not myParameter.sFrField Is Nothing Then

                        myTempRow = myMum.myConstraintFieldTable.NewRow
                        myTempRow2 = myMum.mySelectTable.NewRow

                        lFormulaID = 0

                        ' IDs continue from the last constraint row. If that row's Formula ID is 4
                        ' the new one is 5, and an empty table starts at 0.
                        If myMum.myConstraintFieldTable.Rows.Count > 0 Then
                            lFormulaID = myMum.myConstraintFieldTable.Rows(myMum.myConstraintFieldTable.Rows.Count - 1).Item("Formula ID") + 1

                        End If

                        myRow = myMum.myConstraintFieldTable.NewRow
                        myRow2 = myMum.mySelectTable.NewRow

                        myRow("Operation") = myParameter.sOperation
                        myRow("Formula ID") = lFormulaID
                        myRow("Field") = myParameter.sFrField
                        myRow("Act Field") = myParameter.sActField
                        myRow("Table") = myParameter.sTable
                        myRow("Operation") = myParameter.sOperation

                        myRow2("Operation") = myParameter.sOperation

                        ' Datetime columns get the value re-formatted with cnstDTBINFORMAT plus a
                        ' 24-hour time, and other types keep the raw text.
                        If myMum.GetColumnDataType(myRow("Table"), myRow("Act Field")) = "datetime" Then
                            myRow2("Value") = Format(CDate(myParameter.sActValue), cnstDTBINFORMAT & " HH:mm:ss").ToString
                        Else
                            myRow2("Value") = myParameter.sActValue
                        End If

                        myRow2("Formula ID") = lFormulaID
                        myRow2("Subject Field") = myParameter.sFrField

                        myMum.myConstraintFieldTable.Rows.Add(myRow)
                        myMum.mySelectTable.Rows.Add(myRow2)
                        ' Records the ID so the form can tell which constraints came from
                        ' parameters.
                        myMum.arrParamFormIDs.Add(lFormulaID)

                    End If

                    iCount = iCount + 1
                Loop

                If blnNull = True Then
                    cMsgBoxOK("OK", "Please fill in all parameter values.", "Error", False, False)
                Else

                    ' Each static value overwrites the Value of the first row whose
                    ' SYSREPORTSTATIC equals its ID. The search stops at that row, and an ID with
                    ' no matching row is ignored.
                    If Not arrStatic Is Nothing Then

                        Dim iCounter3 As Integer = 0
                        Dim iVersionINo As Integer = 0
                        Dim bDataFound As Boolean = False
                        For iCounter3 = 0 To arrStatic.Length - 1
                            Dim mySVal As StaticValue = arrStatic(iCounter3)
                            iVersionINo = 0
                            bDataFound = False
                            Do While iVersionINo < myMum.myStaticTable.Rows.Count And bDataFound = False
                                If myMum.myStaticTable.Rows(iVersionINo).Item("SYSREPORTSTATIC") = mySVal.ID Then
                                    myMum.myStaticTable.Rows(iVersionINo).Item("Value") = mySVal.Value
                                    bDataFound = True
                                End If
                                iVersionINo = iVersionINo + 1
                            Loop
                        Next
                    End If

                    myMum.PreviewReport()

                End If

            Catch ex As Exception
                cMsgBoxOK("OK", "There was an error opening the report", "Error", False, False)
            End Try

        End Sub

    End Class

End Class
