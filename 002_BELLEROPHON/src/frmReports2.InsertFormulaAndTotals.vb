' Saves one report formula, with its operations, into agREPORTFORMULAE and agREPORTOPERATIONS, and
' reads a stored running total back by ID. InsertFormula first inserts a base row under a key the
' caller has already allocated. It then fills each optional column with its own UPDATE against
' that key. Every statement goes through ExecCommand, which reuses the shared myExec command on
' myDad's OLE connection. Running totals referenced by a formula or operation are turned into
' stored IDs by GetTotalID. GetTotalID searches arrReportTotals and reads the ID from the same row
' index of myTotalTable. GetTotal does the reverse lookup through ADODB.
Imports System
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports ADODB
Imports System.Web.HttpUtility
Imports CrystalDecisions.CrystalReports.Engine
Imports DundasWinChart
Imports DevExpress.XtraReports.UI
Imports System.Math
Imports DevExpress.XtraEditors

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The caller supplies iSYSID, so this method never allocates the formula's own key; only the
    ''' operations below get fresh keys.
    ''' </summary>
    Private Sub InsertFormula(ByVal iFormula As Formula, ByVal iRepID As Long, ByVal iParent As Long, ByVal bVisible As Boolean, ByVal iSYSID As Long, ByVal iTopFormula As Long)
        ' This INSERT must run before any UPDATE below, because every UPDATE targets the row by
        ' iSYSID. bVisible is written as the text "True" or "False".
        myExecString = "INSERT INTO agREPORTFORMULAE (SYSREPORTFORMULAE, sTEXT, iREPORTID, bVIEW) VALUES (" & iSYSID.ToString & ",'" & s3GBCode.CheckString(iFormula.sText) & "'," & iRepID.ToString & ",'" & bVisible.ToString & "')"
        ExecCommand(myExecString)
        ' An iParent of -1 is the only case that stores a formula name. With -1, the iParent <> 0
        ' branch below also runs, so iPARENT is saved as -1. With 0, neither the name nor iPARENT
        ' is written.
        If iParent = -1 Then
            myExecString = "UPDATE agREPORTFORMULAE SET sFORMULANAME='" & s3GBCode.CheckString(iFormula.FormulaName) & "' WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)

        End If
        ' Zero means no top formula, and the column is left untouched.
        If iTopFormula <> 0 Then
            myExecString = "UPDATE agREPORTFORMULAE SET iTOPFORMULA=" & iTopFormula.ToString & " WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        ' The three if-field columns are written together, and only when ActName is set.
        If iFormula.sThen.ifField.ActName IsNot Nothing Then
            myExecString = "UPDATE agREPORTFORMULAE SET sIFFIELDNAME='" & s3GBCode.CheckString(iFormula.sThen.ifField.ActName) & "', sIFFIELDFRNAME='" & s3GBCode.CheckString(iFormula.sThen.ifField.Name) & "', sIFFIELDTABLE='" & s3GBCode.CheckString(iFormula.sThen.ifField.Table) & "' WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        If iFormula.sThen.ifFormula <> 0 Then
            myExecString = "UPDATE agREPORTFORMULAE SET iIFFORMULA=" & iFormula.sThen.ifFormula.ToString & " WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        ' A total counts as present when its field ID or its formula ID is nonzero. If GetTotalID
        ' finds no matching report total, it returns 0 and that 0 is stored.
        If iFormula.sThen.ifTotal.iFieldID <> Nothing Or iFormula.sThen.ifTotal.iFormulaID <> Nothing Then
            myExecString = "UPDATE agREPORTFORMULAE SET iIFTOTAL=" & GetTotalID(iFormula.sThen.ifTotal).ToString & " WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        If iFormula.sThen.ifValue IsNot Nothing Then
            myExecString = "UPDATE agREPORTFORMULAE SET sIFVALUE='" & s3GBCode.CheckString(iFormula.sThen.ifValue) & "' WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        If iFormula.sThen.ifStatic.ID <> 0 Then
            myExecString = "UPDATE agREPORTFORMULAE SET iIFSTATIC=" & iFormula.sThen.ifStatic.ID.ToString & " WHERE SYSREPORTFORMULAE=" & iSYSID.ToString
            ExecCommand(myExecString)
        End If
        If iParent <> 0 Then
            myExecString = "UPDATE agREPORTFORMULAE SET iPARENT=" & iParent.ToString & " WHERE SYSREPORTFORMULAE=" & iSYSID.ToString

            ExecCommand(myExecString)
        End If
        Dim myop As Operation
        Dim lRecID As Long
        Dim k As Integer
        ' Each operation gets its own key from GetNewSeed and is linked back to the formula
        ' through iPARENT = iSYSID. Operations are stored in list order.
        For k = 0 To iFormula.Operations.Count - 1
            lRecID = s3GBCode.GetNewSeed(myDad)
            myop = CType(iFormula.Operations(k), Operation)
            myExecString = "INSERT INTO agREPORTOPERATIONS (SYSREPORTOPERATIONS, iPARENT, bLBRACKET, bRBRACKET, iREPORTID) VALUES (" & lRecID.ToString & "," & iSYSID.ToString & ",'" & myop.LBracket.ToString & "','" & myop.RBracket.ToString & "'," & iRepID.ToString & ")"
            ExecCommand(myExecString)
            If myop.Condition IsNot Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET sCONDITION='" & s3GBCode.CheckString(myop.Condition) & "' WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            If myop.Field.ActName IsNot Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET sFIELDNAME='" & s3GBCode.CheckString(myop.Field.ActName) & "', sFIELDFRNAME='" & s3GBCode.CheckString(myop.Field.Name) & "', sFIELDTABLE='" & s3GBCode.CheckString(myop.Field.Table) & "' WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            If myop.myFormula.ID <> 0 Then
                myExecString = "UPDATE agREPORTOPERATIONS SET iFORMULA=" & myop.myFormula.ID.ToString & " WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            ' Comparing to Nothing means a Number of zero is not stored. InvariantCulture keeps
            ' the decimal point as a dot, so 1.5 is written as 1.5 even on a locale that would
            ' print 1,5.
            If myop.Number <> Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET iNUMBER=" & CDec(myop.Number).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            ' For a string, VB treats Nothing and "" as equal, so empty text is also skipped.
            If myop.Text <> Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET sTEXT='" & s3GBCode.CheckString(myop.Text) & "' WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            If myop.m IsNot Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET sOPERATION='" & s3GBCode.CheckString(myop.m) & "' WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            If myop.Total.iFieldID <> Nothing Or myop.Total.iFormulaID <> Nothing Then
                myExecString = "UPDATE agREPORTOPERATIONS SET iTOTAL=" & GetTotalID(myop.Total).ToString & " WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
            If myop.opStaticValue.ID <> 0 Then
                myExecString = "UPDATE agREPORTOPERATIONS SET iSTATIC=" & myop.opStaticValue.ID.ToString & " WHERE SYSREPORTOPERATIONS=" & lRecID.ToString
                ExecCommand(myExecString)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the stored ID of the entry in arrReportTotals that matches docTotal. It returns 0
    ''' when no entry matches or the list is empty.
    ''' </summary>
    Public Function GetTotalID(ByVal docTotal As RunningTotal) As Long
        Dim b As Boolean = False
        Dim i As Integer = 0
        Do While i < arrReportTotals.Count And Not b
            ' Each candidate is assumed to match, and any failed test below clears b.
            b = True

            With CType(arrReportTotals(i), ReportTotal).rTotal
                ' A zero ID never matches. A candidate with field ID 0 and formula ID 7 matches a
                ' docTotal whose formula ID is 7, whatever the field IDs are.
                If (.iFieldID <> Nothing And .iFieldID = docTotal.iFieldID) Or (.iFormulaID <> Nothing And .iFormulaID = docTotal.iFormulaID) Then
                    If .Type = docTotal.Type Then
                        If .EvalType = docTotal.EvalType Then
                            ' Any EvalType other than these three matches on the type string
                            ' alone.
                            Select Case .EvalType
                                Case "Change Of Field"
                                    If .EvalField.ActName <> docTotal.EvalField.ActName Or .EvalField.Table <> docTotal.EvalField.Table Then b = False
                                Case "Change Of Group"
                                    If .EvalGroup <> docTotal.EvalGroup Then b = False
                                Case "Formula"
                                    If .EvalFormula <> docTotal.EvalFormula Then b = False
                            End Select
                            If b Then
                                If .ResetType = docTotal.ResetType Then
                                    ' As with evaluation, any other ResetType matches on the type
                                    ' string alone.
                                    Select Case .ResetType
                                        Case "Change Of Field"
                                            If .ResetField.ActName <> docTotal.ResetField.ActName Or .ResetField.Table <> docTotal.ResetField.Table Then b = False
                                        Case "Change Of Group"
                                            If .ResetGroup <> docTotal.ResetGroup Then b = False
                                        Case "Formula"
                                            If .ResetFormula <> docTotal.ResetFormula Then b = False
                                    End Select
                                Else
                                    b = False
                                End If
                            End If

                        Else
                            b = False
                        End If
                    Else
                        b = False
                    End If
                Else
                    b = False
                End If
            End With

            ' i only advances on a mismatch, so after a match it still points at the matching
            ' entry.
            If Not b Then i = i + 1

        Loop

        If b Then
            ' This relies on myTotalTable's rows being in the same order as arrReportTotals. The
            ' value is converted through Double before becoming a Long.
            GetTotalID = CLng(CDbl(myTotalTable.Rows(i)("Total ID")))
        End If
    End Function

    ''' <summary>
    ''' Assigning the connection on every call ensures each statement runs on myDad's OLE
    ''' connection, whatever myExec held before.
    ''' </summary>
    Private Sub ExecCommand(ByVal sCommand As String)
        myExec.CommandText = sCommand
        myExec.Connection = myDad.myOleConnection

        myExec.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Builds a RunningTotal from the single agREPORTTOTALS row with the given ID. If no row
    ''' exists, it returns an empty RunningTotal.
    ''' </summary>
    Public Function GetTotal(ByVal iTotID As Long) As RunningTotal
        Dim SQLstr As String


        Dim rs As New ADODB.Recordset

        Dim myRunningTotal As New RunningTotal
        ' The RIGHT OUTER JOIN keeps the totals row even when it has no field, and the LEFT OUTER
        ' JOIN keeps it when it has no formula.
        SQLstr = "SELECT agREPORTTOTALS.SYSREPORTTOTALS, agREPORTTOTALS.iREPORTID, agREPORTTOTALS.iRESETFORMULA, " & _
            "agREPORTTOTALS.iEVALFORMULA, agREPORTFORMULAE.sFORMULANAME, agREPORTFORMULAE.sSTATEMENTNAME, " & _
            "agREPORTFORMULAE.SYSREPORTFORMULAE, agREPORTFIELDS.SYSREPORTFIELDS, agREPORTFIELDS.sFRFIELD, " & _
            "agREPORTFIELDS.sTABLE, agREPORTFIELDS.sACTFIELD, agREPORTTOTALS.sTYPE, agREPORTTOTALS.sRESETTYPE, " & _
            "agREPORTTOTALS.sRESETFIELDNAME, agREPORTTOTALS.sRESETFIELDFRNAME, agREPORTTOTALS.sRESETFIELDTABLE, " & _
            "agREPORTTOTALS.sRESETGROUP, agREPORTTOTALS.sEVALTYPE, agREPORTTOTALS.sEVALFIELDNAME, " & _
            "agREPORTTOTALS.sEVALFIELDFRNAME, agREPORTTOTALS.sEVALFIELDTABLE, agREPORTTOTALS.sEVALGROUP FROM " & _
            "agREPORTFIELDS RIGHT OUTER JOIN agREPORTTOTALS ON agREPORTFIELDS.SYSREPORTFIELDS = " & _
            "agREPORTTOTALS.SYSREPORTFIELDS LEFT OUTER JOIN agREPORTFORMULAE ON agREPORTTOTALS." & _
            "SYSREPORTFORMULAE = agREPORTFORMULAE.SYSREPORTFORMULAE WHERE SYSREPORTTOTALS=" & iTotID.ToString
        ' A keyset cursor is used because ADO reports a real RecordCount for it, whereas a
        ' forward-only cursor returns -1.
        rs.Open(SQLstr, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()

            myRunningTotal.Type = CStr(rs.Fields("sTYPE").Value)
            ' A null formula key marks a field-based total. Otherwise it is formula-based, and its
            ' name falls back to sSTATEMENTNAME when sFORMULANAME is null.
            If rs.Fields("SYSREPORTFORMULAE").Value Is DBNull.Value Then
                myRunningTotal.Field = CStr(rs.Fields("sACTFIELD").Value)
                myRunningTotal.FrField = CStr(rs.Fields("sFRFIELD").Value)
                myRunningTotal.Table = CStr(rs.Fields("sTABLE").Value)
                myRunningTotal.iFieldID = CLng(rs.Fields("SYSREPORTFIELDS").Value)
            Else
                myRunningTotal.iFormulaID = CLng(rs.Fields("SYSREPORTFORMULAE").Value)
                If Not rs.Fields("sFORMULANAME").Value Is DBNull.Value Then
                    myRunningTotal.FormulaName = CStr(rs.Fields("sFORMULANAME").Value)
                Else
                    myRunningTotal.FormulaName = CStr(rs.Fields("sSTATEMENTNAME").Value)
                End If
            End If

            ' ToString turns a null reset type into an empty string, which matches no case below
            ' and leaves the reset details unset.
            myRunningTotal.ResetType = rs.Fields("sRESETTYPE").Value.ToString
            Select Case myRunningTotal.ResetType
                Case "Change Of Field"
                    myRunningTotal.ResetField = New Field
                    myRunningTotal.ResetField.ActName = CStr(rs.Fields("sRESETFIELDNAME").Value)
                    myRunningTotal.ResetField.Name = CStr(rs.Fields("sRESETFIELDFRNAME").Value)
                    myRunningTotal.ResetField.Table = CStr(rs.Fields("sRESETFIELDTABLE").Value)
                Case "Change Of Group"
                    myRunningTotal.ResetGroup = CStr(rs.Fields("sRESETGROUP").Value)
                Case "Formula"
                    myRunningTotal.ResetFormula = CLng(rs.Fields("iRESETFORMULA").Value)
            End Select

            myRunningTotal.EvalType = CStr(rs.Fields("sEVALTYPE").Value)
            ' Only the detail column belonging to the chosen evaluation type is read. The other
            ' evaluation fields keep their defaults, which is what GetTotalID compares against.
            Select Case myRunningTotal.EvalType
                Case "Change Of Field"
                    myRunningTotal.EvalField = New Field
                    myRunningTotal.EvalField.ActName = CStr(rs.Fields("sEVALFIELDNAME").Value)
                    myRunningTotal.EvalField.Name = CStr(rs.Fields("sEVALFIELDFRNAME").Value)
                    myRunningTotal.EvalField.Table = CStr(rs.Fields("sEVALFIELDTABLE").Value)
                Case "Change Of Group"
                    myRunningTotal.EvalGroup = CStr(rs.Fields("sEVALGROUP").Value)
                Case "Formula"
                    myRunningTotal.EvalFormula = CLng(rs.Fields("iEVALFORMULA").Value)
            End Select
        End If

        rs.Close()

        Return myRunningTotal
    End Function

End Class
