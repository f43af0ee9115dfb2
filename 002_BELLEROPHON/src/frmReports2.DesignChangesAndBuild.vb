' Keeps the report's running totals and subreport list in step with edits made in the designer
' panel, and orders formulas and totals so that whatever a formula or total depends on is
' evaluated before it. The designer events rename or drop group references held in
' arrReportTotals, keep arrSubReports pointing at the current subreport components, and set
' blnModified. UpdateTotals rebuilds the group combo boxes from the report's group header bands
' and resizes each total's per-group value lists. SortFormulaFire and BuildTotFormArray each
' rewrite arrFormulae in dependency order, and BuildTotFormArray also fills arrTotForm with totals
' and formulas mixed in firing order. BuildReport runs the load steps in a fixed sequence, and
' SetGridSize adjusts the design grid.
#Region "Imports"

Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.UserDesigner
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel.Container
Imports DevExpress.XtraReports.Parameters


Imports System.Drawing
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.Wizards

Imports ADODB
Imports System.Text.RegularExpressions

#End Region

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A band rename carries over to every total that evaluates or resets on that group, and a
    ''' changed subreport replaces its stored entry. UpdateTotals then runs after every component
    ''' change, even one that is neither a band nor a subreport.
    ''' </summary>
    Private Sub designPanel_ComponentChanged(ByVal sender As Object, ByVal e As System.ComponentModel.Design.ComponentChangedEventArgs) Handles designPanel.ComponentChanged

        Dim newBand As Band
        Dim rtTotal As ReportTotal
        Dim blnFoundSubRep As Boolean
        'if Band component is affected change the totals and formulas to reflect
        If TypeOf e.Component Is Band Then
            newBand = e.Component


                ' Only a change to the Name property is handled here, and Member can be Nothing
                ' when the whole component changed. The old and new names arrive as Object and are
                ' compared and assigned as strings.
                If e.Member IsNot Nothing AndAlso e.Member.Name = "Name" Then
                    ''cycle through reporttotals and change groups
                    For iAloop = 0 To arrReportTotals.Count - 1
                        rtTotal = arrReportTotals(iAloop)

                        ' Evaluation and reset are checked separately, so a total can evaluate on
                        ' one group and reset on another, and only the side that matched the old
                        ' name is renamed.
                        If rtTotal.rTotal.EvalType = "Change Of Group" Then
                            If rtTotal.rTotal.EvalGroup = e.OldValue Then
                                rtTotal.rTotal.EvalGroup = e.NewValue
                            End If

                        End If
                        If rtTotal.rTotal.ResetType = "Change Of Group" Then
                            If rtTotal.rTotal.ResetGroup = e.OldValue Then
                                rtTotal.rTotal.ResetGroup = e.NewValue
                            End If

                        End If
                        ' The edited copy is written back into the list, so the rename is kept
                        ' whether ReportTotal is a structure or a class.
                        arrReportTotals(iAloop) = rtTotal
                    Next
                End If

        End If

        'if subreport record change
        If TypeOf e.Component Is mySubreport Then
            ' Subreports are matched by Name, and the search stops at the first match.
            blnFoundSubRep = False
            iAloop = 0
            Do Until iAloop >= arrSubReports.Count Or blnFoundSubRep
                If CType(arrSubReports(iAloop), mySubreport).Name = CType(e.Component, mySubreport).Name Then
                    ' The stored entry is replaced by the component the designer reported as
                    ' changed, so later code sees its current state.
                    arrSubReports(iAloop) = e.Component
                    blnFoundSubRep = True
                Else
                    iAloop = iAloop + 1
                End If
            Loop

        End If


        UpdateTotals()


    End Sub

    ''' <summary>
    ''' Rebuilds both group combo boxes from the report's group header bands. Each total whose group
    ''' no longer exists drops back to "For Each Record", and the others get one empty slot per
    ''' group field of their group. Any exception shows a message box, and the totals already
    ''' processed stay changed.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim grHead As GroupHeaderBand
        Dim i As Integer
        Dim exeErr As Exception
        Dim rtTotal As ReportTotal
        Dim ipass As Integer = 0
        Dim rTot As RunningTotal


        Try

            'set the groups into the combo box controls
            comboGroupTotEval.Properties.Items.Clear()
            comboGroupTotReset.Properties.Items.Clear()

            ' Each group header name is added once, and always to both combos together, so the two
            ' lists hold the same names in band order.
            For iAloop = 0 To myReport.Bands.Count - 1
                If TypeOf myReport.Bands(iAloop) Is GroupHeaderBand Then
                    If comboGroupTotEval.Properties.Items.Contains(CType(myReport.Bands(iAloop), GroupHeaderBand).Name) = False Then
                        comboGroupTotEval.Properties.Items.Add(CType(myReport.Bands(iAloop), GroupHeaderBand).Name)
                        comboGroupTotReset.Properties.Items.Add(CType(myReport.Bands(iAloop), GroupHeaderBand).Name)
                    End If
                End If

            Next

            'For each total, go through and check for deleted groups

            For iAloop = 0 To arrReportTotals.Count - 1



                ' Both per-group value lists are emptied first, so a total that no longer uses a
                ' group ends with empty lists.
                rtTotal = arrReportTotals(iAloop)
                rTot = rtTotal.rTotal

                'reset the reset group values array
                rtTotal.arrResetGroupVals.Clear()
                rtTotal.arrEvalGroupVals.Clear()

                If rTot.EvalType = "Change Of Group" Then
                    If comboGroupTotEval.Properties.Items.Contains(rTot.EvalGroup) = False Then
                        'No eval group exists any more so set to default
                        rTot.EvalType = "For Each Record"
                        rTot.EvalGroup = Nothing
                    Else
                        ' Bands are looked up by band name. For example, a group header that
                        ' groups on two fields gives arrEvalGroupVals two empty strings.
                        For ipass = 0 To CType(myReport.Bands(rTot.EvalGroup), GroupHeaderBand).GroupFields.Count - 1
                            rtTotal.arrEvalGroupVals.Add("")
                        Next
                    End If
                End If

                ' Existence of the reset group is checked against the evaluation combo, which
                ' holds the same names. A missing reset group falls back to "For Each Record"
                ' here, while ComponentRemoved uses "Never" for the same case.
                If rTot.ResetType = "Change Of Group" Then
                    If comboGroupTotEval.Properties.Items.Contains(rTot.ResetGroup) = False Then
                        'No eval group exists any more so set to default
                        rTot.ResetType = "For Each Record"
                        rTot.ResetGroup = Nothing
                    Else
                        For ipass = 0 To CType(myReport.Bands(rTot.ResetGroup), GroupHeaderBand).GroupFields.Count - 1
                            rtTotal.arrResetGroupVals.Add("")
                        Next
                    End If


                End If


                ' The modified RunningTotal and ReportTotal are stored back into the list so the
                ' changes are kept.
                rtTotal.rTotal = rTot
                arrReportTotals(iAloop) = rtTotal
            Next
            ' Set only when every total was processed without an exception.
            blnModified = True
        Catch exeErr
            s3GBCode.cMsgBoxOK("OK", "There was an error updating the report totals.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' When a band is removed, totals tied to its name lose that group: evaluation falls back to
    ''' "For Each Record" and reset to "Never". A removed subreport is dropped from arrSubReports.
    ''' </summary>
    Private Sub designPanel_ComponentRemoved(ByVal sender As Object, ByVal e As System.ComponentModel.Design.ComponentEventArgs) Handles designPanel.ComponentRemoved

        Dim rootBand As Band
        Dim rtTotal As ReportTotal

        If TypeOf e.Component Is Band Then
            rootBand = e.Component

            For iAloop = 0 To arrReportTotals.Count - 1
                rtTotal = arrReportTotals(iAloop)

                If rtTotal.rTotal.EvalType = "Change Of Group" Then
                    ' Totals are matched on the removed band's name whatever kind of band it was,
                    ' not only group headers.
                    If rtTotal.rTotal.EvalGroup = rootBand.Name Then
                        rtTotal.rTotal.EvalType = "For Each Record"
                        rtTotal.rTotal.EvalGroup = Nothing
                    End If
                End If
                If rtTotal.rTotal.ResetType = "Change Of Group" Then
                    If rtTotal.rTotal.ResetGroup = rootBand.Name Then
                        rtTotal.rTotal.ResetType = "Never"
                        rtTotal.rTotal.ResetGroup = Nothing
                    End If
                End If
                arrReportTotals(iAloop) = rtTotal
            Next




        End If

        If TypeOf e.Component Is mySubreport Then
            ' ArrayList.Remove drops the first element equal to the component and does nothing
            ' when it is not in the list.
            arrSubReports.Remove(e.Component)


        End If


        ' Set for every removal, including components that are neither bands nor subreports.
        blnModified = True
    End Sub

    ''' <summary>
    ''' Reorders arrFormulae so that each formula follows the formulas it references. A formula is
    ''' moved to arrTempForm once none of its referenced formulas is still waiting in arrFormulae.
    ''' Passes repeat until arrFormulae is empty or a pass moves nothing.
    ''' </summary>
    Private Sub SortFormulaFire()
        Dim myform As DocFormula
        Dim myOp As Operation
        Dim iCount As Integer = 0
        Dim iFormsCount As Integer = 0
        Dim iOpCount As Integer = 0
        Dim iCondCount As Integer = 0
        Dim exeErr As Exception

        Dim arrFormulaeTemp As ArrayList
        Dim arrTempForm As ArrayList
        arrFormulaeTemp = New ArrayList
        arrTempForm = New ArrayList

        ' The initial order comes from the elements' own comparison, and independent formulas keep
        ' that order in the result.
        arrFormulae.Sort()

        'Collection of FORMulae
        Dim iNewFound As Boolean


        'create temporary array to put forumlaewithout interdependence
        Dim iCounterSort As Integer

        Dim bAdd As Boolean

        bAdd = False
        Dim addedcount As Integer = 0
        iNewFound = False


        ' Worked example: A references B, and B references nothing. Sorted order [A, B]. Pass 1: A
        ' still finds B waiting, so it stays; B has no references and moves, leaving [A]. Pass 2:
        ' B is no longer waiting, so A moves. The result is [B, A].
        Do While arrFormulae.Count > 0
            bAdd = False
            Dim checkForm As Integer = arrTempForm.Count
            Dim checkForm2 As Integer = arrFormulae.Count

            Try
                iCounterSort = 0
                ' The index advances only when a formula stays, because moving one shifts the next
                ' formula into the current slot.
                Do While iCounterSort < arrFormulae.Count
                    iNewFound = False
                    myform = arrFormulae(iCounterSort)
                    iCount = 0


                    'check if the doc form has already been fired and moved to the stack
                    Do While iCount < arrTempForm.Count And iNewFound = False

                        Dim myFormtest As DocFormula = arrTempForm(iCount)
                        If myFormtest.ID = myform.ID Then
                            iNewFound = True
                        End If
                        iCount = iCount + 1
                    Loop
                    If iNewFound = False Then

                        'for each form, recurse through all form/fields to look for lower level fields

                        Dim iLen As Integer = 0
                        Dim arrf As New ArrayList

                        Dim iCounttemp As Integer
                        Dim iCountArr As Integer
                        Dim myf As DocFormula
                        Dim bFound As Boolean
                        Dim myIfS As IfStatement
                        Dim myF2 As DocFormula
                        Dim myForm2 As Formula
                        Dim myOp2 As Operation
                        Dim myfto As DocFormula


                        ' A formula with a FormulaName is a plain formula made of operations, and
                        ' any other is an IfStatement whose else branch, conditions and then
                        ' branches are searched for references.
                        If myform.Formula.FormulaName Is Nothing = False Then
                            'normal formula
                            iCount = 0
                            iLen = myform.Formula.Operations.Count
                            For iCount = 0 To myform.Formula.Operations.Count - 1
                                myOp = myform.Formula.Operations(iCount)
                                ' An ID of 0 means the operation references no formula.
                                If myOp.myFormula.ID <> 0 Then
                                    iCondCount = 0
                                    bFound = False
                                    myfto = Nothing
                                    ' References are looked up only among formulas still waiting
                                    ' in arrFormulae. A reference to a formula that is already
                                    ' placed, or to an ID not in the list, is never collected, so
                                    ' it never holds this formula back.
                                    Do Until iCondCount >= arrFormulae.Count Or bFound
                                        myf = arrFormulae(iCondCount)

                                        If myf.ID = myOp.myFormula.ID Then
                                            myfto = myf
                                            bFound = True
                                        End If
                                        iCondCount = iCondCount + 1
                                    Loop
                                    If bFound Then arrf.Add(myfto)
                                End If
                            Next
                        Else
                            'ELSE

                            myIfS = myform.Statement
                            'sElse

                            If myIfS.sElse.ifFormula <> 0 Then
                                ' The else branch's formula reference counts as a dependency, in
                                ' the same way as operation references.
                                bFound = False
                                myfto = Nothing
                                iCondCount = 0

                                Do Until iCondCount >= arrFormulae.Count Or bFound
                                    myF2 = arrFormulae(iCondCount)

                                    If myF2.ID = myIfS.sElse.ifFormula Then
                                        myfto = myF2
                                        bFound = True
                                    End If
                                    iCondCount = iCondCount + 1
                                Loop
                                If bFound = True Then
                                    arrf.Add(myfto)
                                End If
                            End If



                            'then formula
                            For iOpCount = 0 To myIfS.Conditions.Count - 1
                                ' Each condition is itself a Formula whose operations and sThen
                                ' branch can reference other formulas.
                                myForm2 = myIfS.Conditions(iOpCount)

                                'formula
                                iCount = 0
                                For iCount = 0 To myForm2.Operations.Count - 1
                                    myOp2 = myForm2.Operations(iCount)
                                    If myOp2.myFormula.ID <> 0 Then

                                        iCondCount = 0
                                        bFound = False
                                        myfto = Nothing

                                        Do Until iCondCount >= arrFormulae.Count Or bFound
                                            myf = arrFormulae(iCondCount)

                                            If myf.ID = myOp2.myFormula.ID Then
                                                myfto = myf
                                                bFound = True
                                            End If
                                            iCondCount = iCondCount + 1
                                        Loop
                                        If bFound Then arrf.Add(myfto)

                                    End If

                                Next

                                If myForm2.sThen.ifFormula <> 0 Then
                                    bFound = False
                                    myfto = Nothing
                                    iCondCount = 0
                                    Do Until iCondCount >= arrFormulae.Count Or bFound
                                        myf = arrFormulae(iCondCount)

                                        If myf.ID = myForm2.sThen.ifFormula Then
                                            myfto = myf
                                            bFound = True
                                        End If
                                        iCondCount = iCondCount + 1
                                    Loop
                                    If bFound = True Then
                                        arrf.Add(myfto)
                                    End If
                                End If



                            Next
                        End If



                        'Cycle through the candidate formulae that were laid bare. Go through and check
                        'if there is a lower lvl formulae, if still there adjust count by one to stay at the same place in the list

                        iCounttemp = 0
                        ' Drops candidates already placed in arrTempForm. After a removal the
                        ' counter is set to -1, so the following increment restarts the scan at 0.
                        Do While iCounttemp < arrf.Count
                            iCountArr = arrf.Count
                            myf = arrf(iCounttemp)
                            iOpCount = 0
                            bFound = False
                            Do Until iOpCount >= arrTempForm.Count Or bFound
                                myF2 = arrTempForm(iOpCount)

                                If myF2.ID = myf.ID Then
                                    bFound = True
                                End If
                                iOpCount = iOpCount + 1
                            Loop

                            If bFound Then
                                arrf.RemoveAt(iCounttemp)
                                iCounttemp = -1
                            End If
                            iCounttemp = iCounttemp + 1
                        Loop

                        'no more up the calling chain children are found, go on to the next one
                        If arrf.Count = 0 Then
                            ' The formula has no unplaced dependencies, so it moves to the output.
                            ' The index is not advanced because the list has shifted.
                            arrFormulae.Remove(myform)
                            arrTempForm.Add(myform)
                            iFormsCount = iFormsCount + 1
                        Else
                            iCounterSort = iCounterSort + 1
                        End If



                    End If

                Loop
            Catch exeErr
            End Try
            ' A pass that moves nothing means the remaining formulas reference each other or
            ' themselves; for example, A referencing B and B referencing A. They are appended in
            ' their current order. An exception also ends a pass early, and this check still
            ' decides whether another pass runs.
            If arrFormulae.Count = checkForm2 Then
                arrTempForm.AddRange(arrFormulae)
                Exit Do
            End If
        Loop
        ' The ordered list becomes the working formula list.
        arrFormulae = arrTempForm


    End Sub


    ''' <summary>
    ''' IDEA IS to SORT THE ARRAY LIST OF THE DOC FORMULA WHICH HAS PRIORITY BUT SOME LOWER-LEVEL FORUMLAS NEED TO BE FIRE FIRST IN THE OTHER ARRAY
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BuildTotFormArray()
        ' Builds arrTotForm as a single firing sequence of ReportTotal and DocFormula items. A
        ' total is placed once all of its nonzero formula IDs are already on the stack. A formula
        ' is placed once every formula it references and every total it reads is already on the
        ' stack. Example: F1 has no references, total T uses F1, and F2 reads T. Pass 1 places F1.
        ' Pass 2 places T and then F2, giving F1, T, F2.
        Dim myForm As Formula
        Dim iCount As Integer = 0
        Dim iOpCount As Integer = 0
        Dim iCondCount As Integer = 0

        Dim arrTempReport As ArrayList

        'ORDER THE ARRAY BY SEQUENCE


        'create temporary array to put forumlaewithout interdependence
        Dim iCounterSort As Integer = 0

        Dim iLen As Integer
        Dim arrNorm, ArrD As ArrayList
        Dim bNew As Boolean
        Dim iLoopCounter As Integer


        'NEW PASS
        arrNorm = New ArrayList
        ' arrTotForm acts as the stack of already-fired items, and every readiness check searches
        ' it.
        arrTotForm.Clear()

        ArrD = New ArrayList
        arrTempReport = New ArrayList

        bNew = True
        iLoopCounter = 0
        'THE LOOP WILL CONTINUE FOR AS LONG AS THERE ARE NEW FORMULAE TO SORT
        Do While (arrFormulae.Count > 0 Or arrReportTotals.Count > 0) And iLoopCounter < 1000
            iLoopCounter = iLoopCounter + 1
            iCounterSort = 0


            Dim myRt As ReportTotal
            Dim this As RunningTotal

            'LOOP THROUGH REPORT TOTALS TO CHECK DEPENDENT FORMULAE ARE ON THE STACK
            Do While iCounterSort < arrReportTotals.Count
                ' bNew starts True, so a total with no formula references is ready on its first
                ' pass.
                bNew = True
                myRt = arrReportTotals(iCounterSort)
                ' iFormulaID, EvalFormula and ResetFormula are checked in turn. Each nonzero ID
                ' must match a DocFormula already on the stack, and the chain stops at the first
                ' one that is missing.
                this = myRt.rTotal
                'CHECK EVAL FORMULA AND RESET FORMULA IS IN THE STACK


                If this.iFormulaID <> 0 Then
                    iCondCount = 0
                    bNew = False
                    Do While iCondCount < arrTotForm.Count And bNew = False
                        If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                            Dim doInn As DocFormula = arrTotForm(iCondCount)
                            If doInn.ID = this.iFormulaID Then bNew = True
                        End If


                        iCondCount = iCondCount + 1
                    Loop
                End If
                If this.EvalFormula <> 0 And bNew Then
                    iCondCount = 0
                    bNew = False
                    Do While iCondCount < arrTotForm.Count And bNew = False
                        If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                            Dim doInn As DocFormula = arrTotForm(iCondCount)
                            If doInn.ID = this.EvalFormula Then bNew = True
                        End If
                        iCondCount = iCondCount + 1
                    Loop
                End If

                If this.ResetFormula <> 0 And bNew Then
                    iCondCount = 0
                    bNew = False
                    Do While iCondCount < arrTotForm.Count And bNew = False
                        If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                            Dim DOinn As DocFormula = arrTotForm(iCondCount)
                            If DOinn.ID = this.ResetFormula Then bNew = True
                        End If
                        iCondCount = iCondCount + 1
                    Loop
                End If


                If bNew = True Then
                    ' arrTempReport records the totals in the order they were placed.
                    arrReportTotals.Remove(myRt)
                    arrTotForm.Add(myRt)
                    arrTempReport.Add(myRt)
                End If
                iCounterSort = iCounterSort + 1
            Loop
            'ENDLOOP THROUGH EACH FORMULAE

            'Cycle through the forumale to check all the totals and other formula are in the stack, if they are the totals can be ADDED.
            iCounterSort = 0
            Do While iCounterSort < arrFormulae.Count

                Dim myDt As DocFormula = arrFormulae(iCounterSort)
                iLen = 0
                ' Each check below runs only while bNew is still True, so the first unmet
                ' dependency leaves the formula unplaced for this pass.
                bNew = True
                'NORMAL formula - not the if statement
                If myDt.Formula.FormulaName Is Nothing = False Then
                    Dim myOP As Operation

                    iCount = 0
                    iLen = myDt.Formula.Operations.Count
                    For iCount = 0 To myDt.Formula.Operations.Count - 1
                        myOP = myDt.Formula.Operations(iCount)
                        ' A referenced formula must already be on the stack as a DocFormula with
                        ' the same ID.
                        If myOP.myFormula.ID <> 0 And bNew Then

                            'check formula in on stack
                            iCondCount = 0
                            bNew = False

                            Do While iCondCount < arrTotForm.Count And bNew = False
                                If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                                    Dim myDO As DocFormula = arrTotForm(iCondCount)

                                    If myDO.ID = myOP.myFormula.ID Then bNew = True
                                End If
                                iCondCount = iCondCount + 1
                            Loop

                        End If

                        'FOR TOTALS
                        'CHECK THE FORMULA OF THE TOTALS
                        If myOP.Total.iFormulaID <> 0 And myOP.Total.iFieldID <> 0 And bNew Then
                            'find the total form and check its formula is in the stack
                            iCondCount = 0
                            ' A referenced total counts only when both its formula ID and field ID
                            ' are nonzero, and it must match a ReportTotal on the stack by
                            ' iFormulaID, iFieldID and Type together.
                            bNew = False

                            Do While iCondCount < arrTotForm.Count And bNew = False
                                'check report total firedLogic
                                If TypeOf arrTotForm(iCondCount) Is ReportTotal Then
                                    Dim rTT As RunningTotal
                                    Dim rT As ReportTotal = arrTotForm(iCondCount)
                                    rTT = rT.rTotal
                                    If rTT.iFormulaID = myOP.Total.iFormulaID And rTT.iFieldID = myOP.Total.iFieldID And rTT.Type = myOP.Total.Type Then bNew = True
                                End If
                                iCondCount = iCondCount + 1
                            Loop


                        End If


                    Next

                    'END NORMAL FORMULA

                Else
                    ' For an IfStatement, the else branch's formula and total are checked first,
                    ' then each condition's operations, then each condition's then-branch formula
                    ' and total.
                    Dim myIfS As IfStatement = myDt.Statement
                    'SELSE
                    If myIfS.sElse.ifFormula <> 0 And bNew Then
                        iCondCount = 0
                        bNew = False
                        Do Until iCondCount >= arrTotForm.Count Or bNew
                            'check report total firedLogic
                            If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                                Dim myDO As DocFormula = arrTotForm(iCondCount)

                                If myDO.ID = myIfS.sElse.ifFormula Then bNew = True
                            End If
                            iCondCount = iCondCount + 1
                        Loop
                    End If
                    ' The else branch's total is matched to a ReportTotal on the stack by
                    ' iFormulaID, iFieldID and Type together, just like totals in operations.
                    If myIfS.sElse.ifTotal.iFormulaID <> 0 And myIfS.sElse.ifTotal.iFieldID <> 0 And bNew Then
                        iCondCount = 0
                        bNew = False

                        Do While iCondCount < arrTotForm.Count And bNew = False
                            'check report total firedLogic
                            If TypeOf arrTotForm(iCondCount) Is ReportTotal Then
                                Dim rTT As RunningTotal
                                Dim rT As ReportTotal = arrTotForm(iCondCount)
                                rTT = rT.rTotal
                                If rTT.iFormulaID = myIfS.sElse.ifTotal.iFormulaID And rTT.iFieldID = myIfS.sElse.ifTotal.iFieldID And rTT.Type = myIfS.sElse.ifTotal.Type Then bNew = True
                            End If
                            iCondCount = iCondCount + 1
                        Loop
                    End If

                    'NOW CHECK ALL THE FORMULAE AND TOTALS IN THE IF STATEMENT
                    Dim myOpIF As Operation

                    ' Each condition is a Formula, so its operations need the same formula and
                    ' total checks as a plain formula.
                    For iOpCount = 0 To myIfS.Conditions.Count - 1
                        myForm = myIfS.Conditions(iOpCount)
                        'check formula
                        iCount = 0
                        For iCount = 0 To myForm.Operations.Count - 1
                            myOpIF = myForm.Operations(iCount)
                            If myOpIF.myFormula.ID <> 0 And bNew Then
                                iCondCount = 0
                                bNew = False

                                Do While iCondCount < arrTotForm.Count And bNew = False
                                    If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                                        Dim myDO As DocFormula = arrTotForm(iCondCount)
                                        If myDO.ID = myOpIF.myFormula.ID Then bNew = True
                                    End If
                                    iCondCount = iCondCount + 1
                                Loop


                            End If

                            'Check Total
                            'FOR TOTALS
                            If myOpIF.Total.iFormulaID <> 0 And myOpIF.Total.iFieldID <> 0 And bNew Then
                                'find the total form and check its formula is in the stack
                                iCondCount = 0
                                bNew = False

                                Do While iCondCount < arrTotForm.Count And bNew = False
                                    If TypeOf arrTotForm(iCondCount) Is ReportTotal Then
                                        Dim rTT As RunningTotal
                                        Dim rT As ReportTotal = arrTotForm(iCondCount)
                                        rTT = rT.rTotal
                                        If rTT.iFormulaID = myOpIF.Total.iFormulaID And rTT.iFieldID = myOpIF.Total.iFieldID And rTT.Type = myOpIF.Total.Type Then bNew = True
                                    End If

                                    iCondCount = iCondCount + 1
                                Loop


                            End If

                        Next

                        'Check Then
                        If myForm.sThen.ifFormula <> 0 And bNew Then
                            iCondCount = 0
                            bNew = False
                            Do Until iCondCount >= arrTotForm.Count Or bNew
                                If TypeOf arrTotForm(iCondCount) Is DocFormula Then
                                    Dim myForm2 As DocFormula = arrTotForm(iCondCount)
                                    If myForm2.ID = myForm.sThen.ifFormula Then bNew = True
                                End If
                                iCondCount = iCondCount + 1
                            Loop


                        End If

                        'TOTAL FOR THE IF PART
                        If myForm.sThen.ifTotal.iFormulaID <> 0 And myForm.sThen.ifTotal.iFieldID <> 0 And bNew Then


                            iCondCount = 0
                            bNew = False
                            Do While iCondCount < arrTotForm.Count And bNew = False
                                If TypeOf arrTotForm(iCondCount) Is ReportTotal Then
                                    Dim rT As ReportTotal = arrTotForm(iCondCount)
                                    Dim ru As RunningTotal = rT.rTotal
                                    If ru.iFormulaID = myForm.sThen.ifTotal.iFormulaID And ru.iFieldID = myForm.sThen.ifTotal.iFieldID And ru.Type = myForm.sThen.ifTotal.Type Then bNew = True
                                End If
                                iCondCount = iCondCount + 1
                            Loop
                        End If


                    Next
                    'END IF STATEMENTS

                End If


                'Add Stuf


                If bNew = True Then
                    ' The formula is placed and removed from the waiting list, and the index stays
                    ' put because the next item has shifted into this slot.
                    arrFormulae.RemoveAt(iCounterSort)
                    arrTotForm.Add(myDt)
                    ArrD.Add(myDt)
                Else
                    iCounterSort = iCounterSort + 1
                End If
            Loop


        Loop
        'end of this pass, replace array with ARRD
        ' Totals and formulas that could not be placed (e.g. cyclic references) fire last, as they
        ' stand, and stay in the report.
        arrTotForm.AddRange(arrReportTotals)
        ' Leftover totals are appended after those already placed, so arrTempReport holds every
        ' total.
        arrTempReport.AddRange(arrReportTotals)
        arrTotForm.AddRange(arrFormulae)
        ArrD.AddRange(arrFormulae)

        arrReportTotals = arrTempReport
        ' Both lists now hold every item, in firing order.
        arrFormulae = ArrD

    End Sub

    ''' <summary>
    ''' Runs the load steps in a fixed order: fields, tables, totals and formulas, then
    ''' RefreshReport, and after that the parameters, static values and report selection.
    ''' </summary>
    Public Sub BuildReport()

        PopFields()
        BuildTables()
        OpenTotalsAndFormulas()

        RefreshReport()

        OpenParameters()
        OpenStaticValues()
        OpenReportSelection()


    End Sub



    ''' <summary>
    ''' Sets the designer's grid to a square of iSize by iSize through the report's GridSize
    ''' property descriptor. Nothing happens when there is no report or design panel, or when iSize
    ''' is 1 or less.
    ''' </summary>
    Private Sub SetGridSize(ByVal iSize As Long)
        Dim myPropertyDescriptor As PropertyDescriptor

        If myReport Is Nothing = False And iSize > 1 And designPanel Is Nothing = False Then

            'set size of the grid
            myPropertyDescriptor = TypeDescriptor.GetProperties(myReport)("GridSize")

            ' The Long argument is narrowed to Integer for the Size constructor, so a value of 8
            ' gives an 8 by 8 grid.
            myPropertyDescriptor.SetValue(myReport, New System.Drawing.Size(iSize, iSize))

            ' Refreshing the panel redraws the design surface with the new grid.
            designPanel.Refresh()
        End If

    End Sub


End Class
