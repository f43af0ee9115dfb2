' Fills the intake analysis admin form's grid and list controls by reading the database through
' ADODB recordsets on myDad's connection. popCombos loads the division, order status and invoice
' field lists, then calls popLevelCombos once for each of the seven level lists. popOrderGrid
' builds an empty table whose columns follow the saved field order for the division chosen in
' cbDivision, and lists divisions in report order. nameCheck counts how many saved column titles
' in that division match a name. popOrderGrid and nameCheck both read cbDivision, which popCombos
' clears and refills.
Imports System.Data.SqlClient
Imports system.Data.OleDb

Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm


    Public Sub popOrderGrid()
        Dim dt As New DataTable("Fields")
        Dim dtc As DataColumn
        dt.Columns.Clear()
        GridView3.Columns.Clear()
        dtc = New DataColumn
        Dim rs As New ADODB.Recordset
        Dim cmd As OleDbCommand
        ' Single quotes in the division text are doubled so the name can sit inside the quoted
        ' WHERE text passed to GetID.
        Dim divID As Integer = GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad)
        rs.ActiveConnection = myDad.myConnection
        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT MAX(FIELDORDER) FROM AGINTAKEANALYSIS2"
        ' With no wildcards, LIKE acts as an exact match on the division ID. Rows are ordered by
        ' FIELDORDER, so grid columns appear in that order.
        rs.Open("SELECT * FROM AGINTAKEANALYSIS2 WHERE IDIVISIONID like '" & divID & "' ORDER BY FIELDORDER")
        dt.Columns.Clear()
        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                dtc = New DataColumn
                ' Each row yields its title column, then optionally title & "LY" and title &
                ' "DIFF(%)". For example, "Sales" with both flags gives Sales, SalesLY,
                ' SalesDIFF(%). A repeated title would make Columns.Add throw.
                dtc.ColumnName = rs.Fields("colTitle").Value
                dt.Columns.Add(dtc)
                If FixNullBool(rs.Fields("incLASTYEAR").Value) = True Then
                    dtc = New DataColumn
                    dtc.ColumnName = rs.Fields("colTitle").Value & "LY"
                    dt.Columns.Add(dtc)
                End If
                If FixNullBool(rs.Fields("diffField").Value) = True Then
                    dtc = New DataColumn
                    dtc.ColumnName = rs.Fields("colTitle").Value & "DIFF(%)"
                    dt.Columns.Add(dtc)
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        ' The table has columns but no rows, so the grid shows the header layout only.
        GridControl3.DataSource = dt
        ' The Contains check keeps the note from being appended again on every refresh.
        If Not TextEdit1.Text.Contains("Last year totals and difference fields will always follow current totals") Then TextEdit1.Text = TextEdit1.Text & Environment.NewLine & "Last year totals and difference fields will always follow current totals"
        lbDivisionOrder.Items.Clear()
        ' Divisions are joined to their grouping row and listed by DIVORDER.
        rs.Open("select Division from dbo.agREPORTDIVISIONGROUPINGS, s3staffdivisions where idivisionid = s3staffdivisions.sysid ORDER BY DIVORDER")
        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                lbDivisionOrder.Items.Add(rs.Fields("Division").Value)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
    End Sub
    Public Sub popCombos()
        Dim rs As New ADODB.Recordset
        chLBInvField.Items.Clear()
        chLBInvField.Text = ""
        cbDivision.Properties.Items.Clear()
        cbDivision.Text = ""
        CheckedListBoxControl1.Items.Clear()
        CheckedListBoxControl1.Text = ""
        rs.ActiveConnection = myDad.myConnection
        rs.Open("SELECT DIVISION FROM S3STAFFDIVISIONS ORDER BY DIVISION")
        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                cbDivision.Properties.Items.Add(rs.Fields("DIVISION").Value)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        rs.Open("SELECT SDESCRIPTION FROM s3ORDERSTATUS ORDER BY SDESCRIPTION")
        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                CheckedListBoxControl1.Items.Add(rs.Fields("SDESCRIPTION").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        rs.Open("SELECT sName FROM agINVOICEVALUES " & "ORDER BY sName")

        Dim sText As String = ""
        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                ' Names are wrapped in brackets, for example "Net" becomes "[Net]".
                sText = "[" & rs.Fields("sName").Value & "]"
                chLBInvField.Items.Add(sText)
                rs.MoveNext()
            Loop
        End If
        ' "List Price" is always added last and without brackets.
        chLBInvField.Items.Add("List Price")
        rs.Close()

        'levels
        popLevelCombos(lbLvl1, "1")
        popLevelCombos(lbLvl2, "2")
        popLevelCombos(lbLvl3, "3")
        popLevelCombos(lbLvl4, "4")
        popLevelCombos(lbLvl5, "5")
        popLevelCombos(lbLvl6, "6")
        popLevelCombos(lbLvl7, "7")

    End Sub
    Public Sub popLevelCombos(ByVal combo As DevExpress.XtraEditors.CheckedListBoxControl, ByVal table As String)
        combo.Items.Clear()
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        ' The level number picks the table, so "3" reads s3ORDERTYPELEVEL3.
        Dim sSQL As String = "SELECT ldesc FROM s3ORDERTYPELEVEL" & table & " ORDER BY LDESC"
        rs.Open(sSQL)

        If Not rs.EOF Then
            rs.MoveFirst()
            Do Until rs.EOF
                combo.Items.Add(rs.Fields("ldesc").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If
        rs.Close()

    End Sub
    Public Function nameCheck(ByVal name As String) As Integer
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        ' Both sides of iDivisionID get commas, so a list such as ",4,12," matches ID 12 as a
        ' whole item and does not match ID 1. The title is passed as the positional ? parameter.
        cmd.CommandText = "Select count(colTitle) from agINTAKEANALYSIS2 where colTitle = ? and ',' + iDivisionID + ',' like '%," & GetID("sysID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad) & ",%'"
        cmd.Parameters.AddWithValue("@colTitle", If(name, ""))
        ' The count is converted to Integer; 0 means the title is not yet used in this division.
        Return cmd.ExecuteScalar
    End Function
End Class
