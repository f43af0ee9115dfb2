' Maintains the rows of agINVOICEVALUES. It lists them in a grid and in a panel of tiles, one tile
' per row, each holding a label, a read-only amount box and a read-only VAT code. The user can
' add, edit, delete and reorder rows. popControls reloads everything from the database and runs
' again after each successful insert, update, delete or move, so the grid and the tiles always
' follow the stored rows. Selecting a grid row runs getInvoiceData, which copies the row into the
' edit controls and sets invoiceID, the key that btnEdit_Click, btnDel_Click and checkName's
' update branch all read. Product types are stored as a comma-separated list of type codes, and
' job roles as a comma-separated list of job-role IDs that popControls turns into names for
' display.
Imports DevExpress.XtraEditors
Imports System.Data
Imports ADODB
Imports BELLEROPHON.s3GBCode
Imports BELLEROPHON.clsNarrative
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.Utils

''' <summary>
''' myDad must be set before popControls or any button handler runs, because every query here goes
''' through its OLE DB or ADO connection.
''' </summary>
Public Class frmInvoiceAdmin
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Supplies myOleConnection for OLE DB commands, myConnection for ADO recordsets, UserId for
    ''' audit and access checks, and nbcMain, whose width is used in laying out the tiles.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public myMum As BELLEROPHON.mySysMenu

    ''' <summary>
    ''' invoiceID is the key of the row last loaded by getInvoiceData and stays 0 until a row is
    ''' selected. vatID is recomputed by each add or edit. frmWidth and numAcross are recomputed on
    ''' each tile rebuild.
    ''' </summary>
    Dim invoiceID As Integer = 0, vatID As Integer = 0, frmWidth As Integer = 0, numAcross As Integer = 0

    ''' <summary>
    ''' Fills the two pick lists first, then the grid, then the VAT combo list, then the tiles. The
    ''' grid and the tiles are built from the same query, so they appear in the same iORDER
    ''' sequence.
    ''' </summary>
    Public Sub popControls()
        PopProdTypes()
        PopJobRoles()
        ' ISNULL turns missing NOV and job-role flags into 'False', which getInvoiceData can
        ' convert to a checkbox value. The LEFT OUTER JOIN keeps rows that have no VAT type,
        ' leaving VAT, Percentage and eCODE null for them.
        Dim mySQLNews As String = "SELECT agINVOICEVALUES.sysInvoiceValues, agINVOICEVALUES.sName AS Name, agINVOICEVALUES.sDesc AS Description, ISNULL(agINVOICEVALUES.bNOVVal,'False') as [Inc in NOV Calc],"
        mySQLNews += "agINVOICEVALUES.bSOAUTOCALC as [Auto Calc], agINVOICEVALUES.sPRODTYPES as [Prod Types], ISNULL(BSOAUTOCALCJOB, 'FALSE') AS [Auto Calc Job Role], agINVOICEVALUES.sJobRoles as [JobRoles1], "
        mySQLNews += " s3EXTERNAL.eDESCRIPTION AS VAT, s3EXTERNAL.eVALUE AS Percentage, s3EXTERNAL.eCODE"
        mySQLNews += " FROM agINVOICEVALUES LEFT OUTER JOIN"
        mySQLNews += " s3EXTERNAL ON agINVOICEVALUES.sysVATType = s3EXTERNAL.SYSID ORDER BY agINVOICEVALUES.iORDER"

        Dim invoiceAdmin As New OleDb.OleDbDataAdapter(mySQLNews, myDad.myOleConnection)
        Dim myDataSet As New DataSet
        ' Removes the previous tiles so that repeated reloads do not stack a second set on top of
        ' the first.
        Me.XtraScrollableControl1.Controls.Clear()

        invoiceAdmin.Fill(myDataSet, "Invoice")

        Dim tmpColumn1 As DataColumn
        tmpColumn1 = New DataColumn
        ' An unbound column that holds the readable job-role names built below. The raw ID list
        ' stays in JobRoles1.
        tmpColumn1 = New DataColumn
        tmpColumn1.ColumnName = "Job Roles"
        myDataSet.Tables("Invoice").Columns.Add(tmpColumn1)

        GridControl1.DataSource = myDataSet.Tables("Invoice")

        Dim strJobRoles As String, i As Integer

        ' Row handle i is treated as the i-th table row. This holds while the grid is neither
        ' sorted nor grouped. For example, a stored list "3,,7" gives two lookups, one for 3 and
        ' one for 7, joined with a comma. The empty entry is skipped, and an empty list leaves
        ' "Job Roles" empty.
        For i = 0 To myDataSet.Tables("Invoice").Rows.Count - 1
            strJobRoles = ""
            Dim splitEm As String() = GridView1.GetDataRow(i)("JobRoles1").ToString.Split(",")
            For Each iValue As String In splitEm
                If iValue <> "" Then
                    If strJobRoles = "" Then
                        strJobRoles = GetText("sJobRole", "agJobRoles", "sysJobRoles = " & iValue, myDad)
                    Else
                        strJobRoles = strJobRoles & "," & GetText("sJobRole", "agJobRoles", "sysJobRoles = " & iValue, myDad)
                    End If
                End If
            Next

            GridView1.GetDataRow(i)("Job Roles") = strJobRoles
        Next

        ' These columns are hidden but still read through GetDataRow by getInvoiceData and by the
        ' move buttons.
        GridView1.Columns("sysInvoiceValues").Visible = False
        GridView1.Columns("eCODE").Visible = False
        GridView1.Columns("JobRoles1").Visible = False

        'Add the VatTypes to the ComboBoxes
        ComboBoxEdit1.Properties.Items.Clear()
        Dim rsEntity As New ADODB.Recordset
        rsEntity.ActiveConnection = myDad.myConnection

        ' Fills the VAT combo with every description in s3EXTERNAL. btnAdd_Click and btnEdit_Click
        ' later turn the chosen description back into a sysID.
        rsEntity.Open("SELECT eDESCRIPTION FROM s3EXTERNAL ORDER BY eDESCRIPTION", , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockUnspecified)
        ' Any exception from MoveFirst is swallowed. On an empty recordset EOF is already true, so
        ' the loop below adds nothing.
        Try
            rsEntity.MoveFirst()
        Catch ex As Exception
        End Try
        While rsEntity.EOF = False
            ComboBoxEdit1.Properties.Items.Add(rsEntity.Fields("eDESCRIPTION").Value)
            rsEntity.MoveNext()
        End While

        rsEntity.Close()

        ' Runs the grid query a second time through ADO, this time to build one tile per invoice
        ' value.
        rsEntity.Open(mySQLNews, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockUnspecified)
        If rsEntity.EOF = False Then
            rsEntity.MoveFirst()

            Dim top As Integer = 10
            Dim left As Integer = 5
            ' The usable width is the screen width, minus the navigation bar, minus a 40-pixel
            ' margin.
            frmWidth = Screen.PrimaryScreen.Bounds.Width - myDad.nbcMain.Width - 40 'what's the width of the form?
            i = 0
            Do While rsEntity.EOF = False
                Dim myLabel As New LabelControl
                Dim myTextEdit As New TextEdit
                Dim myComboEdit As New ComboBoxEdit

                ' Integer division gives the number of tiles per row, less one. For example, a
                ' width of 1500 and a box width of 100 give 1500 \ 100 - 1 = 14.
                numAcross = frmWidth \ myTextEdit.Size.Width - 1

                ' i counts the tiles placed in the current row. When it reaches numAcross, the
                ' next tile starts a new row.
                i += 1
                myTextEdit.Name = "Box " & left
                myTextEdit.Name = "VATBox " & left
                myTextEdit.Text = "0.00"
                myTextEdit.Properties.ReadOnly = True

                myLabel.Name = "Label" & left
                ' The label reads as the row's name followed by the currency symbol in brackets.
                myLabel.Text = FixNull(rsEntity.Fields("Name").Value & "(" & cnstCurrSymbol & ")")
                myLabel.Appearance.TextOptions.VAlignment = VertAlignment.Center
                myLabel.Appearance.Font = New Font(myLabel.Appearance.Font, FontStyle.Bold)

                myComboEdit.Properties.ReadOnly = True
                ' The combo shows the VAT code and is blank for rows with no VAT type.
                myComboEdit.Text = FixNull(rsEntity.Fields("eCODE").Value)

                ' Each tile is stacked downwards: the label at top, the box one box-height lower,
                ' and the combo one box-height below the box. With top 10 and a box height of 20,
                ' the box sits at 30 and the combo at 50.
                myLabel.Location = New System.Drawing.Point(left, top)
                myTextEdit.Location = New System.Drawing.Point(left, top + myTextEdit.Size.Height)
                myComboEdit.Location = New System.Drawing.Point(left, myTextEdit.Location.Y + myTextEdit.Size.Height)
                If i = numAcross Then
                    'reset left and increment top
                    left = 5
                    ' The next row starts one box-height plus 10 pixels below the last combo, so
                    ' with the figures above it starts at 50 + 20 + 10 = 80.
                    top = myComboEdit.Location.Y + myTextEdit.Size.Height + 10
                    i = 0
                Else
                    'increment left
                    left += myTextEdit.Size.Width + 10
                End If

                Me.XtraScrollableControl1.Controls.Add(myLabel)
                Me.XtraScrollableControl1.Controls.Add(myTextEdit)
                Me.XtraScrollableControl1.Controls.Add(myComboEdit)

                rsEntity.MoveNext()
            Loop

        End If
        rsEntity.Close()

        ' The split between the grid and the tiles is set to half the container height. The Double
        ' result of / is converted to Integer on assignment.
        Me.SplitContainerControl2.SplitterPosition = Me.SplitContainerControl2.DisplayRectangle.Height / 2
    End Sub

    ''' <summary>
    ''' Checks run in this order: name present, name unused, description present, VAT resolvable,
    ''' then the auto-calc lists. Any failure shows a message and writes nothing.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Test to make sure that the Field is not already in use
        vatID = GetID("sysID", "s3EXTERNAL", "eDESCRIPTION = '" & Replace(ComboBoxEdit1.Text, "'", "''") & "'", myDad)
        ' With the VAT box unticked, the row is saved with a VAT type of 0, whatever the combo
        ' shows.
        If CheckEdit1.CheckState <> CheckState.Checked Then vatID = 0
        If TextEdit1.Text = "" Then
            cMsgBoxOK("OK", "You need to enter a field name", "Error", True, True)
            Exit Sub
        End If
        If checkName(TextEdit1.Text, "add") > 0 Then
            cMsgBoxOK("OK", "That field name already exists", "Error", True, True)
            Exit Sub
        End If
        If TextEdit3.Text = "" Then
            cMsgBoxOK("OK", "You need to enter a field description", "Error", True, True)
            Exit Sub
        End If
        ' A result of 0 from the lookup while VAT is ticked is treated as an unresolved
        ' description, including an empty combo.
        If vatID = 0 And CheckEdit1.CheckState = CheckState.Checked Then
            cMsgBoxOK("OK", "VAT selection couldn't be resolved", "Error", True, True)
            Exit Sub
        End If

        Dim productType As String = ""
        Dim jobRoles As String = ""
        Dim showSTypeError As Boolean = False
        Dim errMsg As String = ""

        ' Builds the ticked type codes into one string and trims the trailing comma. Ticking A and
        ' C gives "A,C," and then "A,C". When the box is unticked, an empty string is saved.
        If chkboxTagProdTypes.Checked Then
            Dim iCount As Integer = 0
            For iCount = 0 To GridViewProdTypes.RowCount - 1
                'add to Stock Types
                If GridViewProdTypes.GetRowCellValue(iCount, "Include") = True Then
                    productType = productType + GridViewProdTypes.GetRowCellValue(iCount, "Prod Type") + ","
                End If
            Next

            If productType <> "" Then
                productType = Mid(productType, 1, Len(productType) - 1)
            Else
                showSTypeError = True
                errMsg = "You have specified this Invoice Option as being Auto Calculated so you must choose at least 1 Product Type from the list."
            End If
        End If

        ' Ticked job roles are stored by ID, each looked up from its displayed name. If both lists
        ' are empty, this message replaces the product-type message.
        If chkboxTagJobRoles.Checked Then
            Dim iCount As Integer = 0
            For iCount = 0 To grdViewJobRoles.RowCount - 1
                If grdViewJobRoles.GetRowCellValue(iCount, "Include") = True Then
                    jobRoles = jobRoles & GetID("sysJOBROLES", "AGJOBROLES", "SJOBROLE = '" & Replace(grdViewJobRoles.GetRowCellValue(iCount, "Job Role") & "", "'", "''") & "'", myDad) & ","
                End If
            Next

            If jobRoles <> "" Then
                jobRoles = Mid(jobRoles, 1, Len(jobRoles) - 1)
            Else
                showSTypeError = True
                errMsg = "You have specified this Invoice Option as being Auto Calculated so you must choose at least 1 Job Roles from the list."
            End If
        End If

        If showSTypeError = False Then
            'carry on
            Dim intSeed As Integer = GetNewSeed(myDad)
            Dim SQLCmd As New OleDb.OleDbCommand

            ' Name, description and product types are bound through ? placeholders. The checkbox
            ' states are written as the strings 'True' or 'False'. iOrder is set to the current
            ' row count, so with rows ordered 0 to 4 the new row gets 5 and appears last.
            Dim strSQL As String = "INSERT INTO agINVOICEVALUES(SYSINVOICEVALUES, SNAME, SDESC, SYSVATTYPE, " & _
                                   "bSOAUTOCALC, sPRODTYPES,bNOVVAL, sJobRoles, bSOAutoCalcJob, iOrder) VALUES (" & _
                                   intSeed & ", ?, " & _
                                   "?, " & _
                                   vatID & ",'" & chkboxTagProdTypes.Checked.ToString & "',?,'" & _
                                   chkboxIncNOV.Checked.ToString & "', '" & jobRoles & "', '" & _
                                   chkboxTagJobRoles.Checked.ToString & "', " & GridView1.RowCount & ")"


            SQLCmd.Connection = myDad.myOleConnection
            SQLCmd.CommandText = strSQL
            ' OLE DB binds ? placeholders by position, not by name, so these three calls must stay
            ' in the same order as the placeholders in the SQL.
            SQLCmd.Parameters.AddWithValue("@name", TextEdit1.Text)
            SQLCmd.Parameters.AddWithValue("@desc", TextEdit3.Text)
            SQLCmd.Parameters.AddWithValue("@prodTypes", productType)
            Try
                ' The insert returns no rows, so the value returned by ExecuteScalar is ignored.
                ' Any database error is caught below, and then the form is not reset.
                SQLCmd.ExecuteScalar()
                audit(myDad.UserId, "agINVOICEVALUES", "insert", intSeed, myDad)
                popControls()

                LabelControl3.Text = "The invoice " & TextEdit1.Text & " has been added."
                TextEdit1.Text = ""
                TextEdit3.Text = ""
                CheckEdit1.CheckState = CheckState.Checked
                ComboBoxEdit1.Text = ""
                LabelControl3.Visible = True

                ' Only the product-type ticks are cleared here. The job-role ticks are left as
                ' they were.
                ResetProdTypes()

            Catch ex As Exception
                cMsgBoxOK("OK", "Error writing to agINVOICEVALUES", "Error", True, True)
            End Try
        Else
            'error occured, let's explain it to the user
            cMsgBoxOK("Ok", errMsg, "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Unticks the auto-calc box, which hides its panel, and clears Include on every product-type
    ''' row.
    ''' </summary>
    Private Sub ResetProdTypes()
        chkboxTagProdTypes.Checked = False
        Dim iCount As Integer = 0

        For iCount = 0 To GridViewProdTypes.RowCount - 1
            GridViewProdTypes.SetRowCellValue(iCount, "Include", False)
        Next
    End Sub

    ''' <summary>
    ''' Returns how many rows already use the name. For "update", the row being edited (invoiceID)
    ''' is left out, so keeping the same name passes. Any other operation string leaves the SQL
    ''' empty.
    ''' </summary>
    Public Function checkName(ByVal name As String, ByVal operation As String) As Integer
        Dim ssql As String = ""
        'which bit are we checking here? If we have an update, checks should exclude the 
        'record currently being updated.

        If operation = "update" Then
            ssql = "Select count(sName) as numFound " & _
                    "from agINVOICEVALUES " & _
                    "where sName = ? and SYSINVOICEVALUES <> " & invoiceID
        ElseIf operation = "add" Then
            ssql = "Select count(sName) as numFound " & _
                    "from agINVOICEVALUES " & _
                    "where sName = ?"
        End If

        Dim SQLCmd As New OleDb.OleDbCommand
        SQLCmd.Connection = myDad.myOleConnection
        SQLCmd.CommandText = ssql
        SQLCmd.Parameters.AddWithValue("@name", name)
        ' The count comes back as an object and is converted to Integer for the return value.
        checkName = SQLCmd.ExecuteScalar

    End Function


    ''' <summary>
    ''' The guard skips an empty grid and negative handles. A click reloads the focused row even
    ''' when focus did not change, which throws away unsaved edits in the controls.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.RowCount > 0 And GridView1.FocusedRowHandle > -1 Then
            getInvoiceData()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same checks as btnAdd_Click, but checks the name against the other rows and writes
    ''' to the row held in invoiceID. iOrder is left unchanged.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'shouldn't affect ID etc

        If CheckEdit1.CheckState = CheckState.Checked Then
            vatID = GetID("sysID", "s3EXTERNAL", "eDESCRIPTION = '" & Replace(ComboBoxEdit1.Text, "'", "''") & "'", myDad)
        Else
            vatID = 0
        End If
        'Test to make sure that the name is not already in use
        If TextEdit1.Text = "" Then
            cMsgBoxOK("OK", "You need to enter a field name", "Error", True, True)
            Exit Sub
        End If
        If checkName(TextEdit1.Text, "update") > 0 Then
            cMsgBoxOK("OK", "That field name already exists", "Error", True, True)
            Exit Sub
        End If
        If TextEdit3.Text = "" Then
            cMsgBoxOK("OK", "You need to enter a field description", "Error", True, True)
            Exit Sub
        End If
        If vatID = 0 And CheckEdit1.CheckState = CheckState.Checked Then
            cMsgBoxOK("OK", "VAT selection couldn't be resolved", "Error", True, True)
            Exit Sub
        End If

        Dim productType As String = ""
        Dim jobRoles As String = ""
        Dim jobRoleId As Integer = 0
        Dim showSTypeError As Boolean = False
        Dim errMsg As String = ""

        If chkboxTagProdTypes.Checked Then
            Dim iCount As Integer = 0
            For iCount = 0 To GridViewProdTypes.RowCount - 1
                'add to Stock Types
                If GridViewProdTypes.GetRowCellValue(iCount, "Include") = True Then
                    productType = productType + GridViewProdTypes.GetRowCellValue(iCount, "Prod Type") + ","
                End If
            Next

            If productType <> "" Then
                productType = Mid(productType, 1, Len(productType) - 1)
            Else
                showSTypeError = True
                errMsg = "You have specified this Invoice Option as being Auto Calculated so you must choose at least 1 Product Type from the list."
            End If
        End If

        If chkboxTagJobRoles.Checked Then
            Dim iCount As Integer = 0
            For iCount = 0 To grdViewJobRoles.RowCount - 1
                If grdViewJobRoles.GetRowCellValue(iCount, "Include") = True Then
                    jobRoleId = GetID("sysJOBROLES", "AGJOBROLES", "SJOBROLE = '" & Replace(grdViewJobRoles.GetRowCellValue(iCount, "Job Role") & "", "'", "''") & "'", myDad)
                    jobRoles = jobRoles & CStr(jobRoleId) & ","
                End If
            Next

            If jobRoles <> "" Then
                jobRoles = Mid(jobRoles, 1, Len(jobRoles) - 1)
            Else
                showSTypeError = True
                errMsg = "You have specified this Invoice Option as being Auto Calculated so you must choose at least 1 Job Roles from the list."
            End If
        End If


        If showSTypeError = False Then
            Dim SQLCmd As New OleDb.OleDbCommand
            ' The VAT key and the checkbox flags are joined into the text. Name, description and
            ' product types remain ? placeholders, bound in the order added below.
            Dim strSQL As String = "UPDATE agINVOICEVALUES SET SNAME = ?, SDESC = ?, SYSVATTYPE = " & _
                                                vatID
            strSQL = strSQL & ",bSOAUTOCALC='" & chkboxTagProdTypes.Checked.ToString & "',sPRODTYPES=?,bNOVVal='" & _
                                                chkboxIncNOV.Checked.ToString & "', sJobRoles = '" & jobRoles & "', bSOAutoCalcJob = '" & chkboxTagJobRoles.Checked.ToString & "'"


            ' The target row is whatever getInvoiceData last loaded, not necessarily the row now
            ' focused, if the grid changed since.
            strSQL = strSQL & " WHERE SYSINVOICEVALUES = " & invoiceID
            SQLCmd.Connection = myDad.myOleConnection
            SQLCmd.CommandText = strSQL
            SQLCmd.Parameters.AddWithValue("@name", TextEdit1.Text)
            SQLCmd.Parameters.AddWithValue("@desc", TextEdit3.Text)
            SQLCmd.Parameters.AddWithValue("@prodTypes", productType)
            Try
                SQLCmd.ExecuteScalar()
                audit(myDad.UserId, "agINVOICEVALUES", "update", invoiceID, myDad)
                popControls()

                LabelControl3.Visible = True
                LabelControl3.Text = "The invoice " & TextEdit1.Text & " has been updated."
            Catch ex As Exception
                cMsgBoxOK("OK", "Error updating agINVOICEVALUES", "Error", True, True)
            End Try
        Else
            cMsgBoxOK("Ok", errMsg, "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Leaves 250 pixels for the right-hand panel of the first splitter.
    ''' </summary>
    Public Sub splitPage()
        SplitContainerControl1.SplitterPosition = Me.Width - 250
    End Sub

    ''' <summary>
    ''' The VAT combo and its label are usable only while the VAT box is ticked. Add and edit also
    ''' save VAT type 0 when it is unticked.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.CheckState = CheckState.Checked Then
            ComboBoxEdit1.Enabled = True
            LabelControl5.Enabled = True
        Else
            ComboBoxEdit1.Enabled = False
            LabelControl5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rows that agORDERPRICE still references are refused before anything is changed.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If orderCheck(invoiceID) > 0 Then
            cMsgBoxOK("OK", "That invoice value has orders attached to it so it is unable to be deleted", "Error", True, True)
            Exit Sub
        End If

        Dim SQLCmd As New OleDb.OleDbCommand
        ' Rows after the deleted one move up by one so iORDER keeps running 0 to n-1.
        Dim strSQL As String = "UPDATE agINVOICEVALUES SET iORDER = iORDER - 1 WHERE iORDER > (SELECT iORDER FROM agINVOICEVALUES WHERE SYSINVOICEVALUES = ?);" & _
                               "DELETE FROM agINVOICEVALUES WHERE SYSINVOICEVALUES = " & invoiceID

        SQLCmd.Connection = myDad.myOleConnection
        SQLCmd.CommandText = strSQL
        ' The only ? is in the subquery. The DELETE takes invoiceID directly from the text.
        SQLCmd.Parameters.AddWithValue("@id", invoiceID)

        Try
            SQLCmd.ExecuteScalar()
            audit(myDad.UserId, "agINVOICEVALUES", "delete", invoiceID, myDad)
            popControls()

            LabelControl3.Visible = True
            ' The name is read from the text box before the box is cleared on the next line.
            LabelControl3.Text = "The invoice " & TextEdit1.Text & " has been removed."
            TextEdit1.Text = ""
            TextEdit3.Text = ""
            CheckEdit1.CheckState = CheckState.Checked
            ComboBoxEdit1.Text = ""
        Catch ex As Exception
            cMsgBoxOK("OK", "Error deleting from agINVOICEVALUES", "Error", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the agORDERPRICE rows that point at the given invoice value. The parameter hides the
    ''' form field of the same name.
    ''' </summary>
    Public Function orderCheck(ByVal invoiceID As Integer) As Integer
        Dim ssql As String = "SELECT COUNT(sysOrderPrice) AS CNT FROM agORDERPRICE WHERE (sysInvoiceValues = " & invoiceID.ToString & ")"
        Dim myCommand As New OleDb.OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = ssql
        orderCheck = myCommand.ExecuteScalar
    End Function

    ''' <summary>
    ''' This is one of two Load handlers. Both run, this one sizing the splitter and frmGen_Load
    ''' attaching the help handlers.
    ''' </summary>
    Private Sub frmInvoiceAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        splitPage()
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub

    '05.06.09 - Get the data from the grids and put it in a new list view
    Private Sub PopProdTypes()
        ' Rebuilds the product-type pick list with every Include cell set to False. Columns are
        ' cleared so that the view builds its columns again from the new table.
        Dim sSQLFilter As String = ""

        Dim tmpColumn1 As New DataColumn("Include")
        tmpColumn1.DataType = GetType(Boolean)
        tmpColumn1.DefaultValue = False

        sSQLFilter = "SELECT SYSID as ID, sTYPECODE AS [Prod Type], sTYPEDESC AS [Type Desc] FROM s3STOCKTYPES ORDER BY sTYPECODE ASC"

        GridViewProdTypes.Columns.Clear()
        Dim adapt1 As New OleDb.OleDbDataAdapter(sSQLFilter, myDad.myOleConnection)
        Dim mpt1 As New DataTable("ProdTypes")

        adapt1.Fill(mpt1)
        ' Include is added after Fill, so it comes after the three queried columns at index 3,
        ' which the caption line relies on. Index 0 is the hidden ID.
        mpt1.Columns.Add(tmpColumn1)
        GridProdTypes.DataSource = mpt1

        Me.GridViewProdTypes.Columns(3).Caption = "Include"
        GridViewProdTypes.Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' Works like PopProdTypes. Here the table has two queried columns, so Include is at index 2.
    ''' </summary>
    Private Sub PopJobRoles()
        Dim sSQLFilter As String = ""

        Dim tmpColumn1 As New DataColumn("Include")
        tmpColumn1.DataType = GetType(Boolean)
        tmpColumn1.DefaultValue = False

        sSQLFilter = "select sysJobRoles as ID, sJobRole as [Job Role] from agjobroles order by sJobRole"

        grdViewJobRoles.Columns.Clear()
        Dim jobRolesAdapter As New OleDb.OleDbDataAdapter(sSQLFilter, myDad.myOleConnection)
        Dim jobRolesTable As New DataTable("JobRoles")

        jobRolesAdapter.Fill(jobRolesTable)
        jobRolesTable.Columns.Add(tmpColumn1)
        grdJobRoles.DataSource = jobRolesTable

        Me.grdViewJobRoles.Columns(2).Caption = "Include"
        grdViewJobRoles.Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' Unticking only hides the panel and keeps the ticks. Add and edit skip the list and save an
    ''' empty string while the box is unticked.
    ''' </summary>
    Private Sub chkboxTagProdTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTagProdTypes.CheckedChanged
        Me.pProdTypes.Visible = chkboxTagProdTypes.Checked
    End Sub

    Private Sub GridProdTypes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridProdTypes.KeyPress
    End Sub

    ''' <summary>
    ''' Loads the newly focused row into the edit controls under the same guard as the Click
    ''' handler.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.RowCount > 0 And GridView1.FocusedRowHandle > -1 Then
            getInvoiceData()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the edit controls and sets invoiceID. The auto-calc lists
    ''' are re-ticked only when their box is set.
    ''' </summary>
    Public Sub getInvoiceData()
        Dim iRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        Dim strProdTypes As String, strvalue As String

        invoiceID = iRow.Item("sysInvoiceValues")
        TextEdit1.Text = iRow.Item("Name")
        TextEdit3.Text = iRow.Item("Description")
        ' A blank VAT description means the row has no VAT type, so the VAT box is unticked.
        ComboBoxEdit1.Text = FixNull(iRow.Item("VAT"))

        If ComboBoxEdit1.Text = "" Then
            CheckEdit1.CheckState = CheckState.Unchecked
        Else
            CheckEdit1.CheckState = CheckState.Checked
        End If

        ' The stored 'True' or 'False' strings are converted to Boolean as they are assigned to
        ' the checkboxes.
        chkboxTagProdTypes.Checked = iRow.Item("Auto Calc")
        chkboxIncNOV.Checked = iRow.Item("Inc in NOV Calc")
        chkboxTagJobRoles.Checked = iRow.Item("Auto Calc Job Role")

        'Add existing records
        If chkboxTagProdTypes.Checked Then
            strProdTypes = iRow.Item("Prod Types")
            If strProdTypes <> "" Then
                Dim iCount As Integer = 0
                ' Splits the stored code list. Each pick-list row is ticked when
                ' CompareSplitString matches its code in that list, and unticked otherwise.
                Dim splitEm As String() = strProdTypes.Split(New Char() {","c}, StringSplitOptions.None)
                For iCount = 0 To GridViewProdTypes.RowCount - 1
                    If CompareSplitString(splitEm, GridViewProdTypes.GetRowCellValue(iCount, "Prod Type")) Then
                        Me.GridViewProdTypes.SetRowCellValue(iCount, "Include", True)
                    Else
                        Me.GridViewProdTypes.SetRowCellValue(iCount, "Include", False)
                    End If
                Next
            End If
        End If

        If chkboxTagJobRoles.Checked Then
            ' Reads the name column built in popControls, not the raw IDs, so job roles are
            ' matched by name against the pick list.
            strvalue = FixNull(iRow.Item("Job Roles"))
            If strvalue <> "" Then
                Dim iCount As Integer = 0
                Dim splitEm As String() = strvalue.Split(New Char() {","c}, StringSplitOptions.None)
                For iCount = 0 To Me.grdViewJobRoles.RowCount - 1
                    If s3GBCode.CompareSplitString(splitEm, CStr(Me.grdViewJobRoles.GetRowCellValue(iCount, "Job Role"))) Then
                        Me.grdViewJobRoles.SetRowCellValue(iCount, "Include", True)
                    Else
                        Me.grdViewJobRoles.SetRowCellValue(iCount, "Include", False)
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub btnTickAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTickAll.Click
        Tick(True, "product")
    End Sub

    ''' <summary>
    ''' gridType selects the list: "product" or "jobroles". Any other value changes nothing.
    ''' </summary>
    Private Sub Tick(ByVal bVal As Boolean, ByVal gridType As String)
        Dim iCount As Integer = 0
        If gridType = "product" Then
            For iCount = 0 To Me.GridViewProdTypes.RowCount - 1
                Me.GridViewProdTypes.SetRowCellValue(iCount, "Include", bVal)
            Next
        ElseIf gridType = "jobroles" Then
            For iCount = 0 To Me.grdViewJobRoles.RowCount - 1
                Me.grdViewJobRoles.SetRowCellValue(iCount, "Include", bVal)
            Next
        End If

    End Sub

    Private Sub btnUnTickAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnTickAll.Click
        Tick(False, "product")
    End Sub

    Private Sub btnTickAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTickAll2.Click
        Tick(True, "jobroles")
    End Sub

    Private Sub btnUnTickAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnTickAll2.Click
        Tick(False, "jobroles")
    End Sub


    Private Sub chkboxTagJobRoles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTagJobRoles.CheckedChanged
        Me.pJobRoles.Visible = chkboxTagJobRoles.Checked
    End Sub


    ''' <summary>
    ''' sender is typed Object, so .text and .Name are resolved at run time. A control with no
    ''' readable Text throws, and the topic falls back to "Help", as it does for empty text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Show help form here with which help topic

        Dim HelpString As String
        Try
            HelpString = sender.text
        Catch ex As Exception
            HelpString = "Help"
        End Try
        If HelpString = "" Then
            HelpString = "Help"
        End If

        'need to determine which control the cursor is over
        ShowHelp(Me.Name, sender.Name, myDad, HelpString, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, handling a control's children before the control itself.
    ''' It attaches DoHelp to the hover event of every control, and any failure to attach is
    ''' ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim cont As Control
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, New System.EventHandler(AddressOf DoHelp)
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Attaches the help handlers to every control present when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Swaps the focused row's iORDER with the row above. This relies on iORDER equalling the row
    ''' handle. With row 3 focused, it gets 2 and the old row 2 gets 3. Focus then moves to 2 after
    ''' the reload, so the selection follows the moved row. At row 0 nothing happens.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then Exit Sub
        If GridView1.RowCount > 1 Then

            Dim strSQL As String = ""
            Dim iEndVal As Integer = GridView1.FocusedRowHandle
            Dim iNewVal As Integer = GridView1.FocusedRowHandle - 1

            If iEndVal > 0 Then
                Dim iRow As DataRow = GridView1.GetDataRow(iEndVal)
                Dim iPrevRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle - 1)
                strSQL = "UPDATE agINVOICEVALUES SET [iORDER] = " & iNewVal & " WHERE SYSINVOICEVALUES = " & iRow.Item("sysInvoiceValues") & ";"

                strSQL = strSQL + "UPDATE agINVOICEVALUES SET [iORDER] = " & iEndVal & " WHERE SYSINVOICEVALUES = " & iPrevRow.Item("sysInvoiceValues") & ";"

                Dim cmd As New OleDb.OleDbCommand(strSQL, myDad.myOleConnection)
                Try
                    cmd.ExecuteScalar()
                    Me.popControls()
                    GridView1.FocusedRowHandle = iNewVal
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Mirrors btnUp_Click, swapping with the row below. The bounds test makes the last row a
    ''' no-op, and focus follows the moved row to iNewVal.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then Exit Sub
        If GridView1.RowCount > 1 Then
            Dim strSQL As String = ""
            Dim iEndVal As Integer = GridView1.FocusedRowHandle
            Dim iNewVal As Integer = GridView1.FocusedRowHandle + 1
            If iEndVal >= 0 And iNewVal < GridView1.RowCount Then
                Dim iRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                Dim iPrevRow As DataRow = GridView1.GetDataRow(iNewVal)
                strSQL = "UPDATE agINVOICEVALUES SET [iORDER] = " & iNewVal & " WHERE SYSINVOICEVALUES = " & iRow.Item("sysInvoiceValues") & ";"

                strSQL = strSQL + "UPDATE agINVOICEVALUES SET [iORDER] = " & iEndVal & " WHERE SYSINVOICEVALUES = " & iPrevRow.Item("sysInvoiceValues") & ";"


                Dim cmd As New OleDb.OleDbCommand(strSQL, myDad.myOleConnection)
                Try
                    cmd.ExecuteScalar()
                    Me.popControls()
                    GridView1.FocusedRowHandle = iNewVal
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub

End Class
