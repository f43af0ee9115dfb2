' Maintains product ranges and their suppliers, stored across s3RANGES and related tables through
' one ADODB connection for reads and one OleDb connection for writes. FormStart fills the range
' list, the other lists and grids, and embeds a range alias form. Selecting a range in lvRanges
' copies its columns into the edit fields and loads that range's suppliers, colours and image. The
' update, add, delete and supplier buttons change the data and then call PopRanges again. Two keys
' link the tables: SYSID (column 2) is used for colours and stock costing, and rSUPID (column 3)
' is used for suppliers and images.
Imports ADODB
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form
    'Specific forms
    'General Variables
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Each cleanup step has its own Try block, so an exception while clearing mymum.bRanges does
    ''' not stop DelUserScreen from running.
    ''' </summary>
    Private Sub frmRanges_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bRanges = False
        Catch excCrawl As Exception

        End Try
        Try
            DelUserScreen(Tag, myDad, 0)
        Catch excCrawl As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to the Load event and has an empty body. Loading
    ''' the data happens only when FormStart is called.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' The radio group is reset before any list is filled. SelectRow(-1) runs only after
    ''' popRangesStock and popRangesSub have filled their grids, so the grids start with nothing
    ''' selected.
    ''' </summary>
    Public Sub FormStart()
        Cursor.Current = Cursors.WaitCursor
        radGrpRanges.SelectedIndex = 0
        'Populate Main List when form is first opened
        'Public and Price Change then stock Ranges
        PopRanges()
        popRangesAvail()
        popRangesStock()
        popRangesSub()
        PopCustTypes()
        PopBlockedCusts()
        GVSub.SelectRow(-1)
        GVStock.SelectRow(-1)
        AddRangeAliasForm()
        Cursor.Current = Cursors.Default
    End Sub
    'ADO PORTION

    Private Sub AddRangeAliasForm()
        ' TopLevel must be False before a Form is added to another control's Controls collection,
        ' because WinForms rejects top-level controls as children. mydad and mymum are set before
        ' FormStart so the child form has both references when it starts.
        Dim frmRangeAlias_local As New frmRangeAlias
        With frmRangeAlias_local
            .TopLevel = False
            .Dock = DockStyle.Fill
            .Visible = True
            .mydad = myDad
            .mymum = mymum
            tpRangeAlias.Controls.Add(frmRangeAlias_local)
            .FormStart()

        End With

    End Sub

    ''' <summary>
    ''' Fills lvRanges in name order. Its column layout is 0 name, 1 price group, 2 SYSID, 3 rSUPID,
    ''' 4 price group id, 5 availability mark, 6 catalogue type code and 7 catalogue type id. The
    ''' selection, update and delete handlers read these indexes directly.
    ''' </summary>
    Private Sub PopRanges()
        Dim mySQL As String = ""
        Dim myAvailText As String = ""
        Dim myAvailColour As Color = Nothing
        Dim myRecordset As New Recordset
        ' The LEFT OUTER JOINs keep ranges that have no price group or catalogue type. ISNULL
        ' turns their missing codes into '0' or '', and their ids into '0'.
        mySQL = "SELECT ISNULL(s3PRICEGROUPS.pPRICEGROUP, '0') AS PG, s3RANGES.rRANGENAME, s3RANGES.SYSID, " _
            & "s3RANGES.rSUPID, ISNULL(s3PRICEGROUPS.SYSID, '0') AS PGID, s3RANGES.rAVAILABLE, " _
            & "ISNULL(s3RANGECATTYPES.rCODE, '') AS CATTYPE, ISNULL(s3RANGECATTYPES.SYSID, '0') AS CATTYPEID " _
            & "FROM s3RANGES LEFT OUTER JOIN s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID " _
            & "LEFT OUTER JOIN s3PRICEGROUPS ON s3RANGES.rPRICEGROUP = s3PRICEGROUPS.SYSID " _
            & "ORDER BY rRANGENAME ASC"
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        lvRanges.Items.Clear()
        Do While Not myRecordset.EOF
            Dim myLV As New ListViewItem(myRecordset("rRANGENAME").Value.ToString)
            ' An available range gets an empty mark and green text, and any other value gets "X"
            ' and red text. The selection handler turns the "X" back into the state of cbAvail.
            If myRecordset("rAVAILABLE").Value = "True" Then
                myAvailText = ""
                myAvailColour = Color.Green
            Else
                myAvailText = "X"
                myAvailColour = Color.Red
            End If
            myLV.SubItems.Add(myRecordset("PG").Value.ToString)
            myLV.SubItems.Add(myRecordset("SYSID").Value.ToString)
            myLV.SubItems.Add(myRecordset("rSUPID").Value.ToString)
            myLV.SubItems.Add(myRecordset("PGID").Value.ToString)
            myLV.SubItems.Add(myAvailText)
            myLV.SubItems.Add(myRecordset("CATTYPE").Value)
            myLV.SubItems.Add(myRecordset("CATTYPEID").Value)
            myLV.ForeColor = myAvailColour
            lvRanges.Items.Add(myLV)
            myRecordset.MoveNext()
        Loop
        myRecordset.Close()

    End Sub
    ''' <summary>
    ''' myID is the range's rSUPID (column 3), not its SYSID. The WHERE on sRANGEID keeps only rows
    ''' that have a matching s3RANGESUPPLIERS entry. Each row's subitem holds that link row's SYSID.
    ''' </summary>
    Private Sub PopRangeSuppliers(ByVal myID As String)
        Dim mySQL As String = ""

        Dim myRecordset As New Recordset
        ' myID is inserted into the SQL as raw text, so it must be numeric. The range id columns
        ' come from PopRanges.
        mySQL = "SELECT s3RANGES.rRANGENAME, s3RANGES.rPRICEGROUP, s3RANGESUPPLIERS.sRANGEID, s3SUPPLIERS.sCOMPANYNAME,s3RANGESUPPLIERS.SYSID AS ID " _
            & "FROM s3SUPPLIERS RIGHT OUTER JOIN s3RANGESUPPLIERS ON s3SUPPLIERS.SYSID = s3RANGESUPPLIERS.sSUPID " _
            & "RIGHT OUTER JOIN s3RANGES ON s3RANGESUPPLIERS.sRANGEID = s3RANGES.rSUPID " _
            & "WHERE sRANGEID=" & myID _
            & " ORDER BY sCOMPANYNAME ASC"
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        lvRangeSuppliers.Items.Clear()
        Do While Not myRecordset.EOF
            Dim myLV As New ListViewItem(myRecordset("sCOMPANYNAME").Value.ToString)
            myLV.SubItems.Add(myRecordset("ID").Value.ToString)
            lvRangeSuppliers.Items.Add(myLV)
            myRecordset.MoveNext()
        Loop
        myRecordset.Close()

    End Sub
    ''' <summary>
    ''' Unlike the supplier list, colours are keyed on the range's SYSID (column 2). A row whose
    ''' cDEFAULT reads "True" is marked "X" in the second column.
    ''' </summary>
    Private Sub PopRangeColours(ByVal myRangeId As String)
        Dim mySQL As String = ""
        Dim myDefault As String = ""
        Dim myRecordset As New Recordset
        mySQL = "SELECT s3COLOURS.cNAME, s3RANGEDEFCARC.SYSID AS ID, s3RANGEDEFCARC.RANGEID, s3RANGEDEFCARC.COLOURID, s3RANGEDEFCARC.cDEFAULT " _
            & "FROM s3RANGEDEFCARC LEFT OUTER JOIN s3COLOURS ON s3RANGEDEFCARC.COLOURID = s3COLOURS.SYSID " _
            & "WHERE s3RANGEDEFCARC.RANGEID=" & myRangeId _
            & " ORDER BY s3COLOURS.cNAME"
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        lvRangeColours.Items.Clear()
        Do While Not myRecordset.EOF
            Dim myLV As New ListViewItem(myRecordset("cNAME").Value.ToString)
            If myRecordset("cDEFAULT").Value = "True" Then
                myDefault = "X"
            Else
                myDefault = ""
            End If
            myLV.SubItems.Add(myDefault)
            myLV.SubItems.Add(myRecordset("ID").Value.ToString)
            lvRangeColours.Items.Add(myLV)
            myRecordset.MoveNext()
        Loop
        myRecordset.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Passes the clicked column index to SortListView, so sorting follows the column layout
    ''' described at PopRanges.
    ''' </summary>
    Private Sub lvRanges_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvRanges.ColumnClick
        SortListView(lvRanges, e.Column)

    End Sub

    ''' <summary>
    ''' bAvailChanged is cleared first, so a newly selected range is not saved with an availability
    ''' change made while a different range was selected.
    ''' </summary>
    Private Sub lvRanges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRanges.SelectedIndexChanged
        If lvRanges.SelectedItems.Count > 0 Then
            bAvailChanged = False
            PopRangeSuppliers(lvRanges.SelectedItems(0).SubItems(3).Text)
            lblRangeSuppliers.Text = "Suppliers for Range '" & lvRanges.SelectedItems(0).SubItems(0).Text & "'"
            PopRangeColours(lvRanges.SelectedItems(0).SubItems(2).Text)
            lblRangeColours.Text = "Recommended Colours for Range '" & lvRanges.SelectedItems(0).SubItems(0).Text & "'"
            txtRangeName.Text = lvRanges.SelectedItems(0).SubItems(0).Text
            txtPG.Text = lvRanges.SelectedItems(0).SubItems(1).Text
            txtCatType.Text = lvRanges.SelectedItems(0).SubItems(6).Text
            lblPGID.Text = lvRanges.SelectedItems(0).SubItems(4).Text
            lblCatTypeID.Text = lvRanges.SelectedItems(0).SubItems(7).Text
            ' sCustName keeps the name as loaded. btUpdateRange_Click compares it with
            ' txtRangeName to decide whether the duplicate-name check is needed.
            sCustName = lvRanges.SelectedItems(0).SubItems(0).Text
            If lvRanges.SelectedItems(0).SubItems(5).Text = "X" Then
                cbAvail.Checked = False
            Else
                cbAvail.Checked = True
            End If
            GetUserInfo()
            GetItemImage(lvRanges.SelectedItems(0).SubItems(3).Text)
            btAddImage.Enabled = True
            btRemoveImage.Enabled = True

            ' A range named "NOT REQUIRED" cannot be edited or have its availability changed here,
            ' although the image buttons above are still enabled for it.
            If txtRangeName.Text = "NOT REQUIRED" Then
                btUpdateRange.Enabled = False
                cbAvail.Enabled = False
            Else
                btUpdateRange.Enabled = True
                cbAvail.Enabled = True
            End If
        Else
            ' When the selection becomes empty, only the supplier list and the image buttons are
            ' reset. The edit fields keep the previous range's values.
            lvRangeSuppliers.Items.Clear()
            btAddImage.Enabled = False
            btRemoveImage.Enabled = False
        End If

    End Sub

    Private Sub btRefreshRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefreshRanges.Click
        PopRanges()

    End Sub

    ''' <summary>
    ''' The lookup shows three columns (code, description, SYSID). Because txtPG is one of the named
    ''' controls, ShowLookUp takes the id from column 2. A return of 0 means nothing was picked, so
    ''' lblPGID keeps its old id.
    ''' </summary>
    Private Sub btLUPriceGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLUPriceGroup.Click
        Dim myID As Long = 0
        myID = ShowLookUp("SELECT pPRICEGROUP,pGROUPDESC,SYSID FROM s3PRICEGROUPS", "Price Group,Price Group Description,ID", txtPG)
        If myID <> 0 Then
            lblPGID.Text = myID
        End If

    End Sub
    ''' <summary>
    ''' Builds a picker ListView whose headers come from the comma-separated myColumns. It shows the
    ''' query through DbPickerNoTick, writes the first column of the chosen row into myControl and
    ''' returns that row's id. It returns 0 when no row is chosen.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim myCTRL As Short = 0
        Dim myHeader As String = ""
        Dim myID As Long = 0
        Dim myLV As New ListView
        Dim myLUV As ListView
        ' Each header is built one character at a time. A comma adds the header built so far at
        ' width 40, and the last character adds the final header at width 15. For example,
        ' "Supplier Name,ID" gives "Supplier Name" at width 40 and then "ID" at width 15.
        For myCTRL = 1 To Len(myColumns)
            If Mid(myColumns, myCTRL, 1) <> "," Then
                myHeader = myHeader & Mid(myColumns, myCTRL, 1)
            Else
                myLV.Columns.Add(myHeader, 40, HorizontalAlignment.Left)
                myHeader = ""
            End If
            If myCTRL = Len(myColumns) Then
                myLV.Columns.Add(myHeader, 15, HorizontalAlignment.Left)
            End If
        Next
        myLUV = DbPickerNoTick("Please Select an Item", myDad.myConnection, myLV, mySQL, False)
        Cursor.Current = Cursors.Default
        If myLUV.SelectedItems.Count > 0 Then
            ' The three named controls use three-column queries with the id third, so the id is
            ' read from subitem 2. Every other control is assumed to use a two-column query with
            ' the id second. CLng throws if that cell is not numeric.
            If myControl.Name = "txtPG" Or myControl.Name = "txtCatType" Or myControl.Name = "txtColour" Then
                myControl.Text = myLUV.SelectedItems(0).SubItems(0).Text
                myID = CLng(myLUV.SelectedItems(0).SubItems(2).Text)
            Else
                myControl.Text = myLUV.SelectedItems(0).SubItems(0).Text
                myID = CLng(myLUV.SelectedItems(0).SubItems(1).Text)
            End If
        End If
        Return myID
    End Function

    ''' <summary>
    ''' For each checked range, rows are deleted from five tables. Supplier and image rows are
    ''' matched on rSUPID (column 3), while stock costing rows are matched on SYSID (column 2).
    ''' </summary>
    Private Sub btDeleteRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeleteRanges.Click
        If lvRanges.CheckedItems.Count > 0 Then
            ' Nothing is deleted unless cMsgBox returns vbOK.
            If cMsgBox("Yes", "No", "PLEASE NOTE: This will also Delete the Ranges availability against all Products. Are you Sure you want to Delete the checked Ranges and their Suppliers?", "Please Confirm", True, False) = vbOK Then
                Cursor.Current = Cursors.WaitCursor
                Dim mySql As String = ""
                Dim myAddCmd As New OleDbCommand
                Dim myRecordset As New Recordset
                Dim myCtr As Int16 = 0
                For myCtr = 0 To lvRanges.Items.Count - 1
                    If lvRanges.Items(myCtr).Checked Then
                        mySql = "DELETE FROM s3RANGES WHERE SYSID=" & lvRanges.Items(myCtr).SubItems(2).Text
                        With myAddCmd
                            .Connection = myDad.myOleConnection
                            .CommandText = mySql
                            .ExecuteScalar()
                        End With
                        mySql = "DELETE FROM s3RANGESUPPLIERS WHERE sRANGEID=" & lvRanges.Items(myCtr).SubItems(3).Text
                        With myAddCmd
                            .Connection = myDad.myOleConnection
                            .CommandText = mySql
                            .ExecuteScalar()
                        End With
                        mySql = "DELETE FROM s3RANGEIMAGES WHERE RANGEID=" & lvRanges.Items(myCtr).SubItems(3).Text
                        With myAddCmd
                            .Connection = myDad.myOleConnection
                            .CommandText = mySql
                            .ExecuteScalar()
                        End With
                        ' The stock supplier rows are found through each costing row's SYSID. They
                        ' must be deleted before the costing rows, because once
                        ' s3STOCKRANGECOSTING is cleared their ids can no longer be found.
                        mySql = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID = " & lvRanges.Items(myCtr).SubItems(2).Text
                        myRecordset.Open(mySql, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                        ' RecordCount gives a real count here because the recordset is opened with
                        ' a keyset cursor. That count sets the progress bar maximum, and the bar
                        ' moves one step per costing row.
                        If myRecordset.RecordCount > 0 Then
                            myRecordset.MoveFirst()
                            pb1.Maximum = myRecordset.RecordCount
                            pb1.Value = 0
                            Do While Not myRecordset.EOF
                                mySql = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myRecordset("SYSID").Value.ToString
                                With myAddCmd
                                    .Connection = myDad.myOleConnection
                                    .CommandText = mySql
                                    .ExecuteScalar()
                                End With
                                myRecordset.MoveNext()
                                pb1.Value = pb1.Value + 1
                            Loop
                        End If
                        ' One Recordset object is reused for every checked range, so it has to be
                        ' closed before the next range reopens it.
                        myRecordset.Close()
                        mySql = "DELETE FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & lvRanges.Items(myCtr).SubItems(2).Text
                        With myAddCmd
                            .Connection = myDad.myOleConnection
                            .CommandText = mySql
                            .ExecuteScalar()
                        End With

                    End If
                Next
                ' The list is reloaded only after every checked range has been processed, because
                ' reloading rebuilds lvRanges.Items and clears the check marks the loop depends
                ' on.
                pb1.Value = 0

                PopRanges()
                lvRangeSuppliers.Items.Clear()
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "The checked Range information was Deleted.", "Delete Complete", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "You must check one or more Ranges before you can Delete.", "Delete Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' The checks run in order, and the myErrors flag stops at the first failure, so only one error
    ''' message is shown. The update itself happens only after the user confirms.
    ''' </summary>
    Private Sub btUpdateRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateRange.Click
        Dim mySQL As String = ""
        Dim myErrors As Boolean = False
        Dim myDataExists As Boolean = False
        Dim myAddCmd As OleDbCommand
        If myErrors = False Then
            ' These are the same required fields as when adding a range. The ids in lblPGID and
            ' lblCatTypeID are not validated, and they are inserted into the SQL as they stand.
            If txtRangeName.Text = "" Or txtPG.Text = "" Or txtCatType.Text = "" Then
                myErrors = True
                cMsgBoxOK("Ok", "You must Enter a Range Name, Price Group and Catalogue Type before you can Update the Range.", "Update Range Error", False, False)
            End If
        End If
        If myErrors = False Then
            If lvRanges.SelectedItems.Count < 1 Then
                myErrors = True
                cMsgBoxOK("Ok", "You must select a Range from the List to Update.", "Update Range Error", False, False)
            End If
        End If
        If myErrors = False Then
            'Check for existing Range
            If txtRangeName.Text <> sCustName Then
                'Dimiss this check if the name has not been updated
                myDataExists = CheckDataExists("s3RANGES", "rRANGENAME='" & CheckString(txtRangeName.Text) & "'")
            End If
            If myDataExists Then
                myErrors = True
                cMsgBoxOK("Ok", "You cannot Update this Range as it already exists. Please check and re-enter.", "Update Range Error", False, False)
            End If
        End If
        If myErrors = False Then
            If cMsgBox("Yes", "No", "Update the Range Details?", "Please Confirm", False, False) = vbOK Then
                mySQL = ""
                myAddCmd = New OleDbCommand
                ' The name, price group and catalogue type are always written, keyed on the
                ' selected row's SYSID.
                mySQL = "UPDATE s3RANGES SET rRANGENAME='" & CheckString(txtRangeName.Text) & "',rPRICEGROUP=" & lblPGID.Text & _
                ",rCATTYPE=" & lblCatTypeID.Text & " WHERE SYSID=" & lvRanges.SelectedItems(0).SubItems(2).Text
                With myAddCmd
                    .Connection = myDad.myOleConnection
                    .CommandText = mySQL
                    .ExecuteScalar()
                End With
                ' Availability, along with the user id and time of the change, is written only
                ' when bAvailChanged is set. The date is stored as text in the form MM/dd/yyyy
                ' HH:mm, for example 03/07/2024 14:05.
                If bAvailChanged Then
                    mySQL = "UPDATE s3RANGES SET rAVAILABLE='" & cbAvail.Checked.ToString & "',rAVAILBY=" & myDad.UserId.ToString & _
                ",rAVAILDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "' WHERE SYSID=" & lvRanges.SelectedItems(0).SubItems(2).Text
                    With myAddCmd
                        .Connection = myDad.myOleConnection
                        .CommandText = mySQL
                        .ExecuteScalar()
                    End With
                End If
                txtRangeName.Text = ""
                txtPG.Text = ""
                txtAddBy.Text = ""
                txtAvailBy.Text = ""
                cbAvail.Checked = False
                bAvailChanged = False
                ' The row index is read before PopRanges, because PopRanges clears and rebuilds
                ' the list. Selecting that index again raises SelectedIndexChanged, which refills
                ' the edit fields. The Try block covers the case where the index is no longer in
                ' the list.
                Dim myIdx As Integer = lvRanges.SelectedItems(0).Index
                PopRanges()
                Try
                    lvRanges.Items(myIdx).Selected = True
                    lvRanges.Items(myIdx).Focused = True
                    lvRanges.Items(myIdx).EnsureVisible()
                Catch ex As Exception

                End Try
                cMsgBoxOK("Ok", "The Range was Updated successfully.", "Complete", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' This follows the same validation chain as the update. The duplicate-name check always runs
    ''' here, because a new range has no earlier name to compare against.
    ''' </summary>
    Private Sub btAddRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddRange.Click
        Dim mySQL As String = ""
        Dim myErrors As Boolean = False
        Dim myDataExists As Boolean = False
        Dim myAddCmd As OleDbCommand
        If myErrors = False Then
            If txtRangeName.Text = "" Or txtPG.Text = "" Or txtCatType.Text = "" Then
                myErrors = True
                cMsgBoxOK("Ok", "You must Enter a Range Name, Price Group and Catalogue Type for the New Range.", "Add New Error", False, False)
            End If
        End If
        If myErrors = False Then
            'Check for existing Range
            myDataExists = CheckDataExists("s3RANGES", "rRANGENAME='" & CheckString(txtRangeName.Text) & "'")

            If myDataExists Then
                myErrors = True
                cMsgBoxOK("Ok", "You cannot Add this Range as it already exists. Please check and re-enter.", "Range Error", False, False)
            End If
        End If
        If myErrors = False Then
            If cMsgBox("Yes", "No", "Add the New Range Details?", "Please Confirm", False, False) = vbOK Then
                mySQL = ""
                myAddCmd = New OleDbCommand
                ' GetNewSeed is called twice, so SYSID and rSUPID receive separate values. rSUPID
                ' is the key later used for suppliers and images. rRANGETYPE and rOURCODE are
                ' stored empty, and both the availability stamp and the added stamp use the
                ' current user and time.
                mySQL = "INSERT INTO s3RANGES (SYSID,rRANGENAME,rRANGETYPE,rOURCODE,rSUPID,rPRICEGROUP,rAVAILABLE,rAVAILBY,rAVAILDATE,rADDBY,rADDDATE,rCATTYPE) VALUES (" _
                    & GetNewSeed(myDad).ToString & ",'" & CheckString(txtRangeName.Text) & "','',''," _
                    & GetNewSeed(myDad).ToString _
                    & "," & lblPGID.Text _
                    & ",'" & cbAvail.Checked.ToString & "'," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myDad.UserId.ToString _
                    & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & lblCatTypeID.Text & ")"
                With myAddCmd
                    .Connection = myDad.myOleConnection
                    .CommandText = mySQL
                    .ExecuteScalar()
                End With
                txtRangeName.Text = ""
                txtPG.Text = ""
                txtAddBy.Text = ""
                txtAvailBy.Text = ""
                lblPGID.Text = 0
                PopRanges()
                lvRangeSuppliers.Items.Clear()
                bAvailChanged = False
                cMsgBoxOK("Ok", "The New Range was Added successfully.", "Complete", False, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' myWhere is added to the SQL unchanged, so callers must quote and escape text values
    ''' themselves, as the name checks do with CheckString. The keyset cursor makes RecordCount
    ''' real, and TOP 1 means the count is either 0 or 1.
    ''' </summary>
    Private Function CheckDataExists(ByVal myTable As String, ByVal myWhere As String) As Boolean
        Dim mySQL As String = ""
        Dim myRecordset As New Recordset
        Dim myResponse As Boolean = False
        mySQL = "SELECT TOP 1 * FROM " & myTable & " WHERE " & myWhere
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        If myRecordset.RecordCount > 0 Then
            myResponse = True
        End If
        myRecordset.Close()
        Return myResponse
    End Function

    ''' <summary>
    ''' A supplier link needs a selected range and a picked supplier. A given supplier and range
    ''' pair can be linked only once.
    ''' </summary>
    Private Sub btAddSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddSupplier.Click
        Dim myErrors As Boolean = False
        Dim myDataExists As Boolean = False
        If myErrors = False Then
            If lvRanges.SelectedItems.Count < 1 Then
                myErrors = True
                cMsgBoxOK("Ok", "You must select a Range before you can Add a Supplier to it.", "Range Error", False, False)
            End If
        End If
        If myErrors = False Then
            ' lblSUPPID holds 0 until btLUSuppliers_Click puts a picked id into it, so 0 means no
            ' supplier has been chosen. CDbl throws if the label is empty.
            If CDbl(lblSUPPID.Text) = 0 Then
                myErrors = True
                cMsgBoxOK("Ok", "You must select a Supplier before you can Add it.", "Supplier Error", False, False)
            End If
        End If
        If myErrors = False Then
            ' The duplicate check uses the range's rSUPID (column 3), the same key the insert
            ' below writes into sRANGEID.
            myDataExists = CheckDataExists("s3RANGESUPPLIERS", "sSUPID=" & lblSUPPID.Text & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(3).Text)
            If myDataExists Then
                myErrors = True
                cMsgBoxOK("Ok", "This Suppplier is already Added to this Range. Please check and re-enter.", "Supplier Error", False, False)
            End If
        End If
        If myErrors = False Then
            If cMsgBox("Yes", "No", "Add the Supplier to the Range?", "Please Confirm", False, False) = vbOK Then
                Dim mySQL As String = ""
                Dim myAddCmd As New OleDbCommand
                mySQL = "INSERT INTO s3RANGESUPPLIERS (SYSID,sRANGEID,sSUPID) VALUES (" _
                    & GetNewSeed(myDad).ToString _
                    & "," & lvRanges.SelectedItems(0).SubItems(3).Text _
                    & "," & lblSUPPID.Text & ")"
                With myAddCmd
                    .Connection = myDad.myOleConnection
                    .CommandText = mySQL
                    .ExecuteScalar()
                End With
                ' lblSUPPID is reset to 0 so that adding another supplier requires a new pick from
                ' the lookup.
                lblSUPPID.Text = 0
                txtSupplier.Text = ""
                PopRangeSuppliers(lvRanges.SelectedItems(0).SubItems(3).Text)

                cMsgBoxOK("Ok", "The Supplier was Added successfully.", "Complete", False, False)
            End If
        End If

    End Sub

    Private Sub btLUSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLUSuppliers.Click
        Dim myID As Long = 0
        ' This two-column query falls into ShowLookUp's general branch, so the supplier id is read
        ' from subitem 1.
        myID = ShowLookUp("SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS ORDER BY sCOMPANYNAME ASC", "Supplier Name,ID", txtSupplier)
        If myID <> 0 Then
            lblSUPPID.Text = myID
        End If

    End Sub

End Class
