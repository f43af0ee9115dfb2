' Embeds the stock record's child forms in their tab pages, tracks a done/not-done flag for each
' page, and keeps the record banner current. initForms gives every child form the shared myDad
' object, and most of them a back-reference to this form. upDateTab then embeds a child form the
' first time its page is opened, and on later visits reloads it only when the record differs or a
' refresh is forced. The status check boxes change page images, write flags through
' setScreenStatus, and re-read them with bLoading raised so their own events are ignored.
' updatePrompt switches the banner between an unsaved-changes warning and the last-modified user
' and date.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports ADODB
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the banner text and the parent's bStockUpdateMade flag; bUpdate True marks unsaved
    ''' changes, while False shows who last modified the stored record.
    ''' </summary>
    Public Sub updatePrompt(ByVal bUpdate As Boolean, ByVal sFunc As String)
        ' A new item has no stored row to describe, so the banner is cleared and the parent flag
        ' reset.
        If bNewItem = False Then
            Dim SysID As Integer = 0
            Dim sSQL As String = ""
            Dim rsInfo As New ADODB.Recordset
            ' The recordset is bound to the shared connection first so that Open below needs only
            ' the SQL text.
            rsInfo.ActiveConnection = myDad.myConnection
            If bUpdate = True Then
                txtRecInfo.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
                txtRecInfo.ForeColor = Color.Red
                txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE"
                myDad.bStockUpdateMade = True

                ' sFunc picks which child form's bUpdateMade flag is raised; a value with no case,
                ' such as "main", raises none.
                Select Case sFunc
                    Case "details"
                        frmDetails.bUpdateMade = True
                    Case "routing"
                        frmDetails.bUpdateMade = True
                    Case "structure"
                        frmStructure.bUpdateMade = True
                    Case "BOM"
                        frmDetails.bUpdateMade = True
                    Case "colours"
                        frmColours.bUpdateMade = True
                    Case "ranges"
                        frmRanges.bUpdateMade = True
                    Case "levels"
                        frmLevels.bUpdateMade = True
                End Select

                ' With auto-update on, the change is saved at once, and the recursive call with
                ' False takes the else branch to replace the warning with last-modified details.
                If bAutoUpdate = True Then
                    btnUpdate.PerformClick()
                    updatePrompt(False, "main")
                End If
            Else
                myDad.bStockUpdateMade = False
                ' The stock code's single quotes are doubled on the next line so that a code like
                ' O'NEIL stays one SQL string literal.
                If txtStockCode.Text <> "" Then
                    'Find out when and who last updated the Stock Item
                    SysID = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & txtStockCode.Text.Replace("'", "''") & "'", myDad)
                    ' SysID comes from a GetID lookup on the stock code; the SYSID test sits
                    ' inside the join's ON clause, and TOP(1) limits the result to a single row.
                    sSQL = "SELECT TOP(1)s3USER.USERNAME, s3STOCKMASTER.sDATEMOD FROM s3STOCKMASTER INNER JOIN s3USER ON s3STOCKMASTER.sUSERMOD = s3USER.SYSID AND s3STOCKMASTER.SYSID = " & SysID
                    rsInfo.Open(sSQL)
                    ' When no row comes back, the banner keeps whatever text and style it already
                    ' had.
                    If rsInfo.EOF = False Then
                        rsInfo.MoveFirst()
                        txtRecInfo.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
                        txtRecInfo.ForeColor = Color.Black
                        txtRecInfo.Text = "Record Last Updated By: " & rsInfo.Fields("UserName").Value & " Update Date: " & rsInfo.Fields("sDATEMOD").Value
                    End If
                    rsInfo.Close()
                Else
                    ' With no stock code there is nothing to look up, so the banner is blanked.
                    txtRecInfo.Text = ""
                End If
            End If
        Else
            txtRecInfo.Text = ""
            myDad.bStockUpdateMade = False
        End If
    End Sub

    ''' <summary>
    ''' Wires each child form to the shared myDad object and to this form before any page is
    ''' embedded by upDateTab.
    ''' </summary>
    Public Sub initForms()
        ' setAutoSave runs before any child form is wired.
        Me.setAutoSave()
        'Function to populate sub forms with access to databases etc.
        'Details Form
        frmDetails.myDad = myDad
        frmDetails.frmStock = Me

        'Routing Form
        frmRouting.myDad = myDad
        frmRouting.frmStock = Me

        'Colours Form
        frmColours.myDad = myDad
        frmColours.frmStock = Me
        ' Colours and ranges each hold a reference to the other, set here in both directions.
        frmColours.frmRanges = frmRanges

        'Ranges Form
        frmRanges.myDad = myDad
        frmRanges.frmStock = Me
        frmRanges.frmColours = frmColours

        'Bill Of Materials
        frmBOM.myDad = myDad
        frmBOM.frmStock = Me

        'Levels Form
        frmLevels.myDad = myDad
        frmLevels.frmStock = Me

        'Transactions Form
        frmTrans.myDad = myDad

        'Values Form
        frmVals.myDad = myDad

        'Costing Form
        frmCosting.myDad = myDad
        frmCosting.frmStock = Me

        'Orders Form
        frmOrders.myDad = myDad
        frmOrders.frmStock = Me

        'Documents Lib
        frmDocuments.myMumNewStock = Me
        frmDocuments.myDad = myDad

        'Structure Form
        frmStructure.myDad = myDad
        ' The structure form's canvas gets its own reference to myDad, separate from the form's.
        frmStructure.AgCanvas3D1.myDadMain = myDad
        frmStructure.frmStock = Me
    End Sub

#Region "Grid Logic"

    ''' <summary>
    ''' Before the ranges popup menu opens, the Check column is moved to the leftmost position,
    ''' which also makes it visible, and the two ID columns are hidden so the user ticks rows by
    ''' name only.
    ''' </summary>
    Private Sub repForRangesCopyGrid_BeforeShowMenu(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BeforeShowMenuEventArgs) Handles repForRangesCopyGrid.BeforeShowMenu
        'Show check column to view so user can pick the column
        grdViewRangesPopup.Columns("Check").VisibleIndex = 0
        grdViewRangesPopup.Columns("SysID").Visible = False
        grdViewRangesPopup.Columns("RangeID").Visible = False
    End Sub

    ''' <summary>
    ''' Applies the same column layout as the popup menu handler, for when ranges are chosen from
    ''' the bar item.
    ''' </summary>
    Private Sub brSelRanges_ItemPress(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brSelRanges.ItemPress
        'Show check column to view so user can pick the column
        grdViewRangesPopup.Columns("Check").VisibleIndex = 0
        grdViewRangesPopup.Columns("SysID").Visible = False
        grdViewRangesPopup.Columns("RangeID").Visible = False
    End Sub

#End Region

    ''' <summary>
    ''' Loads the child form for the named tab using the form's recordID field; each page's
    ''' first-time flag makes the embedding run once, and later visits reload only if currStockID
    ''' differs or bForceUpdate is True.
    ''' </summary>
    Public Sub upDateTab(ByRef tabName As String, Optional ByVal recID As Integer = 0, Optional ByVal bForceUpdate As Boolean = False)

        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        ' The four status check boxes are enabled for every tab; the orders and documents cases
        ' switch them off again.
        chSetAllDone.Enabled = True
        chSetAllNotDone.Enabled = True
        chSetTabNotDone.Enabled = True
        chTabDone.Enabled = True

        Select Case tabName
            Case "details"
                If bDetailsFrm = False Then
                    'First time page has been opened
                    bDetailsFrm = True
                    tbDetails.Controls.Clear()
                    ' A Form has to stop being top-level before it can be added to a tab page's
                    ' Controls, so this precedes the Add call.
                    frmDetails.TopLevel = False
                    frmDetails.Visible = True
                    frmDetails.Dock = DockStyle.Fill
                    frmDetails.BringToFront()
                    ' popControls runs before the first updatePage, and only on the first load.
                    frmDetails.popControls()
                    frmDetails.updatePage(recordID)

                    'Render Form to Page
                    frmDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    ' Hiding the child's own tab header leaves this form's page tabs as the only
                    ' navigation.
                    frmDetails.tcMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    tbDetails.Controls.Add(frmDetails)
                Else
                    ' Unlike the other tabs, details reloads on every visit, whether or not the
                    ' record changed.
                    frmDetails.updatePage(recordID)
                End If
            Case "structure"
                If bStructureFrm = False Then
                    'First time page has been opened
                    bStructureFrm = True
                    tbStructure.Controls.Clear()
                    frmStructure.TopLevel = False
                    frmStructure.Visible = True
                    frmStructure.Dock = DockStyle.Fill
                    frmStructure.BringToFront()
                    ' The canvas is given its form reference, then colour 0 and texture 0 are set
                    ' before the first page load.
                    frmStructure.AgCanvas3D1.myStockStruc = frmStructure
                    frmStructure.AgCanvas3D1.colourID = frmStructure.AgCanvas3D1.getColour(0)
                    frmStructure.AgCanvas3D1.setTexture(0, False)
                    frmStructure.updatePage(recordID, False)
                    'Render Form to Page
                    tbStructure.Controls.Add(frmStructure)
                Else
                    ' Or is not short-circuiting, but both operands are plain comparisons, so
                    ' either a new record or a forced refresh reloads the page.
                    If recordID <> frmStructure.currStockID Or bForceUpdate = True Then
                        frmStructure.AgCanvas3D1.colourID = frmStructure.AgCanvas3D1.getColour(0)
                        frmStructure.AgCanvas3D1.setTexture(0, False)
                        frmStructure.updatePage(recordID, bForceUpdate)
                    End If
                End If
            Case "routing"
                If bRoutingFrm = False Then
                    'First time page has been opened
                    bRoutingFrm = True
                    tbRouting.Controls.Clear()
                    frmRouting.TopLevel = False
                    frmRouting.Visible = True
                    frmRouting.Dock = DockStyle.Fill
                    frmRouting.BringToFront()
                    frmRouting.updatePage(recordID)
                    ' saveChanges is called straight after each routing load, both on the first
                    ' visit and on reloads.
                    frmRouting.saveChanges()

                    'Render Form to Page
                    frmRouting.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frmRouting.tcMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    tbRouting.Controls.Add(frmRouting)
                Else
                    If recordID <> frmRouting.currStockID Or bForceUpdate = True Then
                        frmRouting.updatePage(recordID)
                        frmRouting.saveChanges()
                    End If
                End If
            Case "colours"
                If bColoursFrm = False Then
                    'First time page has been opened
                    bColoursFrm = True
                    tbColours.Controls.Clear()
                    frmColours.TopLevel = False
                    frmColours.Visible = True
                    frmColours.Dock = DockStyle.Fill
                    frmColours.BringToFront()
                    frmColours.updatePage(recordID)

                    'Render Form to Page
                    frmColours.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frmColours.tcMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    tbColours.Controls.Add(frmColours)
                Else
                    If recordID <> frmColours.currStockID Or bForceUpdate = True Then
                        ' The values view is switched off before reloading, so a new record always
                        ' opens without it.
                        frmColours.chViewVals.Checked = False
                        frmColours.updatePage(recordID)
                    End If
                End If
                ' This block runs on every colours visit, even when the page was not reloaded, and
                ' rebuilds the popup list for recordID.
                Dim ColurCheck As DataColumn = New DataColumn()
                ColurCheck.ColumnName = "Check"
                ColurCheck.DataType = GetType(Boolean)
                ColurCheck.DefaultValue = False
                ColurCheck.ReadOnly = False
                Dim strSQL As String = " SELECT     s3COLOURS.cNAME AS COLOUR"
                strSQL = strSQL + " FROM         s3STOCKCOLOURS INNER JOIN"
                strSQL = strSQL + " s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID"
                strSQL = strSQL + " WHERE     s3STOCKCOLOURS.sSTOCKID = " & recordID & " ORDER BY CNAME"
                Dim cTable As DataTable = New DataTable
                Dim da As OleDbDataAdapter = New OleDbDataAdapter(strSQL, myDad.myOleConnection)
                ' The Check column is added before Fill, so it comes first and every filled row
                ' takes its default False; three colours give three unticked rows.
                cTable.Columns.Add(ColurCheck)
                ' Clearing the view's columns lets it build them from the new table rather than
                ' keep a layout from an earlier binding.
                grdViewColoursPopup.Columns.Clear()
                da.Fill(cTable)
                grdCColoursPopup.DataSource = cTable

            Case "ranges"
                If bRangesFrm = False Then
                    'First time page has been opened
                    bRangesFrm = True
                    tbRanges.Controls.Clear()
                    frmRanges.TopLevel = False
                    frmRanges.Visible = True
                    frmRanges.Dock = DockStyle.Fill
                    frmRanges.BringToFront()
                    frmRanges.updatePage(recordID)

                    'Render Form to Page
                    frmRanges.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    tbRanges.Controls.Add(frmRanges)

                    ' Range catalogues are filled only on the first visit to the ranges page.
                    popRangeCatalogues()
                Else
                    ' The border is reset on every later visit, whether or not the page is
                    ' reloaded.
                    frmRanges.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                    If recordID <> frmRanges.currStockID Or bForceUpdate = True Then
                        frmRanges.chViewVals.Checked = False

                        frmRanges.updatePage(recordID)
                    End If
                End If
            Case "bom"
                If bBOMFrm = False Then
                    'First time page has been opened
                    bBOMFrm = True
                    tbBOM.Controls.Clear()
                    frmBOM.TopLevel = False
                    frmBOM.Visible = True
                    frmBOM.Dock = DockStyle.Fill
                    frmBOM.BringToFront()
                    ' popHanding runs once, before the first BOM load.
                    frmBOM.popHanding()
                    frmBOM.updatePage(recordID)

                    'Render Form to Page
                    frmBOM.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    tbBOM.Controls.Add(frmBOM)
                Else
                    frmBOM.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    If recordID <> frmBOM.currStockID Or bForceUpdate = True Then
                        frmBOM.updatePage(recordID)
                    End If
                End If
            Case "levels"
                If bLevelsFrm = False Then
                    'First time page has been opened
                    bLevelsFrm = True
                    tbLevels.Controls.Clear()
                    frmLevels.TopLevel = False
                    frmLevels.Visible = True
                    frmLevels.Dock = DockStyle.Fill
                    frmLevels.BringToFront()
                    ' Here the border is removed before the first load, whereas the other tabs
                    ' remove it afterwards.
                    frmLevels.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frmLevels.updatePage(recordID)

                    'Render Form to Page
                    tbLevels.Controls.Add(frmLevels)
                Else
                    frmLevels.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    If recordID <> frmLevels.currStockID Or bForceUpdate = True Then
                        frmLevels.updatePage(recordID)
                    End If
                End If
            Case "costing"
                If bCostingFrm = False Then
                    'First time page has been opened
                    bCostingFrm = True
                    tbCosting.Controls.Clear()
                    frmCosting.TopLevel = False
                    frmCosting.Visible = True
                    frmCosting.Dock = DockStyle.Fill
                    frmCosting.BringToFront()

                    'Render Form to Page
                    frmCosting.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    tbCosting.Controls.Add(frmCosting)
                Else
                    ' Costing never calls updatePage from here, so a new record does not reload
                    ' its content through this method.
                    frmCosting.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                End If
            Case "orders"
                ' Orders and documents have no status flag in setScreenStatus, so the status check
                ' boxes are switched off while these tabs are shown.
                chSetAllDone.Enabled = False
                chSetAllNotDone.Enabled = False
                chSetTabNotDone.Enabled = False
                chTabDone.Enabled = False
                If bOrdersFrm = False Then
                    'First time page has been opened
                    bOrdersFrm = True
                    frmOrders.TopLevel = False
                    frmOrders.Visible = True
                    frmOrders.Dock = DockStyle.Fill
                    frmOrders.BringToFront()
                    'Render Form to Page
                    frmOrders.BringToFront()
                    ' The first load uses a window running from two months before the current time
                    ' up to the current time; later reloads keep whatever dates the user has set.
                    frmOrders.dtFrom.DateTime = Date.Now.AddMonths(-2)
                    frmOrders.dtTo.DateTime = Date.Now
                    frmOrders.updatePage(recordID)

                    tbOrders.Controls.Add(frmOrders)
                Else
                    If recordID <> frmOrders.currStockID Or bForceUpdate = True Then
                        frmOrders.updatePage(recordID)
                    End If
                End If
            Case "documents"
                chSetAllDone.Enabled = False
                chSetAllNotDone.Enabled = False
                chSetTabNotDone.Enabled = False
                chTabDone.Enabled = False
                If bDocumentsFrm = False Then
                    'First time page has been opened
                    bDocumentsFrm = True
                    ' linkID stores the record ID as text, and popDocGrid("") fills the grid for
                    ' that link.
                    frmDocuments.docCategory = "New Stock"
                    frmDocuments.linkID = CStr(recordID)
                    frmDocuments.TopLevel = False
                    frmDocuments.Visible = True
                    frmDocuments.Dock = DockStyle.Fill
                    frmDocuments.BringToFront()
                    frmDocuments.popDocGrid("")

                    'Render Form to Page
                    frmDocuments.BringToFront()
                    tbDocuments.Controls.Add(frmDocuments)
                    ' The page caption shows the grid's row count, so three documents give "Stock
                    ' Documents(3)"; it is set only on the first load.
                    rbDocuments.Text = "Stock Documents(" & frmDocuments.grdDocsView.RowCount & ")"
                Else
                    ' linkID is converted back to a number to compare it with recordID.
                    If recordID <> CDbl(frmDocuments.linkID) Or bForceUpdate = True Then
                        frmDocuments.linkID = CStr(recordID)
                        frmDocuments.popDocGrid("")
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' bLoading guards against re-entry: getScreenStatus is called with it raised, so any check
    ''' changes it makes do not run this logic again.
    ''' </summary>
    Private Sub chTabDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chTabDone.CheckedChanged
        If bLoading = False Then
            ' Ticking is ignored on the orders and documents pages, but unticking is not; a page
            ' name with no case in setScreenStatus leaves its command empty.
            If chTabDone.CheckState = CheckState.Checked And rbPgDetails.SelectedPage.Name <> "rbOrders" And rbPgDetails.SelectedPage.Name <> "rbDocuments" Then
                ' Image 1 marks a page done and image 0 marks it not done, in all four handlers.
                rbPgDetails.SelectedPage.Image = ImageCollection1.Images.Item(1)
                setScreenStatus(rbPgDetails.SelectedPage.Name, recordID, True)
            ElseIf chTabDone.CheckState = CheckState.Unchecked Then
                rbPgDetails.SelectedPage.Image = ImageCollection1.Images.Item(0)
                setScreenStatus(rbPgDetails.SelectedPage.Name, recordID, False)
            End If
            bLoading = True
            getScreenStatus(recordID)
            bLoading = False
        End If
    End Sub

    Private Sub chSetTabNotDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chSetTabNotDone.CheckedChanged
        If bLoading = False Then
            ' Works as the inverse of chTabDone: ticking marks the current page not done, and
            ' unticking marks it done.
            If chSetTabNotDone.CheckState = CheckState.Checked And rbPgDetails.SelectedPage.Name <> "rbOrders" And rbPgDetails.SelectedPage.Name <> "rbDocuments" Then
                rbPgDetails.SelectedPage.Image = ImageCollection1.Images.Item(0)
                setScreenStatus(rbPgDetails.SelectedPage.Name, recordID, False)
            ElseIf chSetTabNotDone.CheckState = CheckState.Unchecked Then
                rbPgDetails.SelectedPage.Image = ImageCollection1.Images.Item(1)
                setScreenStatus(rbPgDetails.SelectedPage.Name, recordID, True)
            End If
            bLoading = True
            getScreenStatus(recordID)
            bLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Only ticking acts; unticking just re-reads the stored flags.
    ''' </summary>
    Private Sub chSetAllDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chSetAllDone.CheckedChanged
        If bLoading = False Then
            Dim itmLp As Integer = 0
            If chSetAllDone.CheckState = CheckState.Checked Then
                ' The loop stops at Count - 3, so the last two pages are left unmarked; with 10
                ' pages, indices 0 to 7 get the image.
                For itmLp = 0 To rbPgDetails.Pages.Count - 3
                    rbPgDetails.Pages.Item(itmLp).Image = ImageCollection1.Images.Item(1)
                Next
                setScreenStatus("all", recordID, True)
            End If
            bLoading = True
            getScreenStatus(recordID)
            bLoading = False
        End If
    End Sub

    Private Sub chSetAllNotDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chSetAllNotDone.CheckedChanged

        If bLoading = False Then
            Dim itmLp As Integer = 0
            If chSetAllNotDone.CheckState = CheckState.Checked Then
                ' Uses the same page range as chSetAllDone, but sets the not-done image and writes
                ' False.
                For itmLp = 0 To rbPgDetails.Pages.Count - 3
                    rbPgDetails.Pages.Item(itmLp).Image = ImageCollection1.Images.Item(0)
                Next
                setScreenStatus("all", recordID, False)
            End If
            bLoading = True
            getScreenStatus(recordID)
            bLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Writes one page's completion flag, or all eight with "all", to columns sC1 to sC8 of the
    ''' stock row; the connection is used as supplied and is not opened here.
    ''' </summary>
    Public Sub setScreenStatus(ByVal sName As String, ByVal stockID As Integer, ByVal status As Boolean)
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        'Find out which tab has been selected
        Select Case sName
            Case "rbDetails"
                ' Concatenating a Boolean produces the text True or False, so the column receives
                ' 'True' or 'False'.
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC1 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbStructure"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC2 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbRouting"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC3 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbColours"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC4 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbRanges"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC5 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbBOM"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC6 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbLevels"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC7 = '" & status & "' WHERE SYSID = " & stockID
            Case "rbCosting"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC8 = '" & status & "' WHERE SYSID = " & stockID
            ' "all" writes the same value to all eight columns in a single UPDATE.
            Case "all"
                myCommand.CommandText = "UPDATE S3STOCKMASTER SET sC1 = '" & status & "',sC2 = '" & status & "',sC3 = '" & status & "',sC4 = '" & status & "',sC5 = '" & status & "',sC6 = '" & status & "',sC7 = '" & status & "',sC8 = '" & status & "' WHERE SYSID = " & stockID
        End Select
        ' Any error, including the one raised when no case set CommandText, is caught and
        ' discarded, so a failed write leaves the flag unchanged without any message.
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception

        End Try
    End Sub

End Class
