' Fills the tabs of a stock record form from the database and steps between stock records.
' UpdateTabs looks at the caption of the selected tab and calls that tab's loader, such as
' UpdateRANGES or UpdateStructure. It then refreshes the tab completion icons from the sc1 to sc8
' flags of s3STOCKMASTER, the record count and the page caption. The current record is held in
' iStockSYSCODE, which GetFirstRec, bNext_Click and bPrev_Click set before calling UpdateTabs;
' UpdateTabImages reads that field rather than the RecNo argument, so it must be set first.
' Queries use ADODB recordsets on myDad.myConnection or OleDbCommand on myDad.myOleConnection,
' with numeric ids joined into the SQL text.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region " Update Tabs "
    ''' <summary>
    ''' Lists in lvRanges, sorted by range name, the available ranges that have a costing row for
    ''' this stock item. Each row shows the list price and lead time, then the costing row SYSID and
    ''' the range id as further columns. It then clears the supplier price panels and reapplies the
    ''' range search.
    ''' </summary>
    Private Sub UpdateRANGES(ByVal RecNo As Long)
        Dim myRecSet As Recordset
        Dim myItmSet As Recordset
        myRecSet = New Recordset
        myItmSet = New Recordset
        Dim myLsvItm As ListViewItem
        Try
            lvRanges.Items.Clear()
        Catch
        End Try
        UpdateCode(RecNo)
        Dim wCost As Double
        Dim wNiceName As String
        Dim N As Integer = 0
        Dim sSQL As String = "SELECT a.*,b.[rRANGENAME]  FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID where sSTOCKID=" & RecNo.ToString & "AND b.rAVAILABLE='TRUE' ORDER BY b.rRANGENAME"
        myRecSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Rows are read only when RecordCount is positive. A failing row is shown in a message box
        ' and the loop moves on to the next row.
        If (myRecSet.RecordCount > 0) Then
            myRecSet.MoveFirst()
            Do While myRecSet.EOF = False
                Try
                    wNiceName = myRecSet.Fields("rRANGENAME").Value
                    myLsvItm = New ListViewItem(wNiceName)
                    myLsvItm.Checked = False
                    ' The price is rounded to two places and then converted back to Double, so
                    ' trailing zeros are lost on display: 3.456 shows as "3.46" but 12.5 shows as
                    ' "12.5", not "12.50".
                    wCost = Format(myRecSet.Fields("sLISTPRICE").Value, "0.00")
                    myLsvItm.SubItems.Add(wCost)
                    myLsvItm.SubItems.Add(s3GBCode.FixNull(myRecSet.Fields("sLEADTIME").Value))
                    ' Column order is name, price, lead time, costing SYSID, range id.
                    myLsvItm.SubItems.Add(myRecSet.Fields("SYSID").Value)
                    myLsvItm.SubItems.Add(s3GBCode.FixNull(myRecSet.Fields("sRANGEID").Value))
                    lvRanges.Items.Add(myLsvItm)

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                myRecSet.MoveNext()
            Loop
        End If
        myRecSet.Close()

        ' The new list has no selection, so the labels and supplier lists that depend on a
        ' selected range are reset.
        lRetCost.Text = ""
        lLpInR.Text = ""
        lSelectedRange.Text = ""
        lvSupps.Items.Clear()
        lvSupplierPrices.Items.Clear()
        ' Assigning 0 to Text stores the string "0".
        lblSuppPriceID.Text = 0
        ClearSuppPriceInfo()


        ' Runs the range search on column 0, the range name, with the current find text.
        SearchListView(txtFindRangeR.Text, lvRanges, 0)
    End Sub
    ''' <summary>
    ''' Returns the description of a material type. ExecuteScalar gives Nothing when there is no
    ''' matching row, and the caller then shows that as "Unspecified". Any exception, including a
    ''' failed conversion, returns "no data".
    ''' </summary>
    Private Function GetMatType(ByVal SysID As Long) As String
        Dim sSQL As String
        sSQL = "SELECT TOP 1 sDESCRIPTION from s3MATERIALTYPE where SYSID=" + SysID.ToString
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sSQL
        Dim str As String
        Try
            str = CType(cmd.ExecuteScalar(), String)
        Catch ex As Exception
            str = "no data"
        End Try
        Return str
    End Function
    ''' <summary>
    ''' Clears the dimension labels and the edge and groove boxes, then fills them from the first
    ''' s3STOCKSTRUCTURE row for the stock item. If there is no row, or any step throws, the method
    ''' only beeps. Controls set before the failing step keep their new values, and the drawing and
    ''' image refresh at the end is skipped.
    ''' </summary>
    Private Sub UpdateStructure(ByVal RecNo As Long)
        Dim myRecSet As New Recordset
        Dim FaccSet As New Recordset
        UpdateCode(RecNo)
        lXd.Text = ""
        lyd.Text = ""
        lzd.Text = ""
        cbE1.Checked = False
        cbE2.Checked = False
        cbE3.Checked = False
        cbE4.Checked = False
        cbG1.Checked = False
        cbG2.Checked = False
        cbG3.Checked = False
        cbG4.Checked = False
        lMatType.Text = ""
        Dim sSQL As String = String.Concat("SELECT * FROM s3STOCKSTRUCTURE where sStockID=", RecNo.ToString)
        myRecSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            myRecSet.MoveFirst()
            Dim myFStock As Fields = myRecSet.Fields
            lyd.Text = myFStock("sY").Value.ToString
            lXd.Text = myFStock("sX").Value.ToString
            lzd.Text = myFStock("sZ").Value.ToString
            lWeight.Text = s3GBCode.FixNullDbl(myFStock("sWEIGHT").Value)
            chkboxPostalItem.Checked = s3GBCode.FixNullBool(myFStock("sPOSTALITEM").Value)
            'Edges
            cbE1.Checked = myFStock("sEDGE1").Value
            ' Edge flags are assigned straight from the field values, so a Null edge value throws
            ' and ends the fill here.
            cbE2.Checked = myFStock("sEDGE2").Value
            cbE3.Checked = myFStock("sEDGE3").Value
            cbE4.Checked = myFStock("sEDGE4").Value


            'Mat Type
            lMatType.Text = GetMatType(myFStock("sMATERIALTYPE").Value)
            ' Keeps the raw material type id beside the description shown to the user.
            lMATTYPECODE.Text = myFStock("sMATERIALTYPE").Value.ToString

            If lMatType.Text = "" Then lMatType.Text = "Unspecified"
            Dim ordHanding As String
            ' The handing description is looked up in s3ORDERHANDING by the id stored on the
            ' structure row.
            ordHanding = s3GBCode.GetText("hDESCRIPTION", "s3ORDERHANDING", "SYSID=" & myFStock("sHANDING").Value.ToString, myDad)
            lHanding.Text = ordHanding
            Dim wSoldBy As String
            wSoldBy = s3GBCode.GetText("sSOLDBY", "s3STOCKDESCRIPTION", "sSTOCKID=" & RecNo.ToString, myDad)

            ' The sold-by code comes from s3STOCKDESCRIPTION, not the structure row. Any code
            ' other than A, E or L, including an empty one, leaves all three radio buttons
            ' unchecked.
            Select Case wSoldBy
                Case "A"
                    rbArea.Checked = True
                Case "E"
                    rbEach.Checked = True
                Case "L"
                    rbLengths.Checked = True
                Case Else
                    rbArea.Checked = False
                    rbEach.Checked = False
                    rbLengths.Checked = False
            End Select

            ' A groove counts as present when x or y is non-zero; for example x=0, y=5 ticks cbG1
            ' and shows all three values. When both are zero, all three labels show 0 even if z is
            ' non-zero. The same rule repeats for grooves 2 to 4.
            If myFStock("sGROOVE1x").Value = 0 And myFStock("sGROOVE1y").Value = 0 Then
                cbG1.Checked = False
                lgx1.Text = 0
                lgy1.Text = 0
                lgz1.Text = 0
            Else
                cbG1.Checked = True
                lgx1.Text = s3GBCode.FixNull(myFStock("sGROOVE1x").Value).ToString
                lgy1.Text = s3GBCode.FixNull(myFStock("sGROOVE1y").Value).ToString
                lgz1.Text = s3GBCode.FixNull(myFStock("sGROOVE1z").Value).ToString
            End If
            If myFStock("sGROOVE2x").Value = 0 And myFStock("sGROOVE2y").Value = 0 Then
                cbG2.Checked = False
                lgx2.Text = 0
                lgy2.Text = 0
                lgz2.Text = 0
            Else
                cbG2.Checked = True
                lgx2.Text = s3GBCode.FixNull(myFStock("sGROOVE2x").Value).ToString
                lgy2.Text = s3GBCode.FixNull(myFStock("sGROOVE2y").Value).ToString
                lgz2.Text = s3GBCode.FixNull(myFStock("sGROOVE2z").Value).ToString
            End If

            If myFStock("sGROOVE3x").Value = 0 And myFStock("sGROOVE3y").Value = 0 Then
                cbG3.Checked = False
                lgx3.Text = 0
                lgy3.Text = 0
                lgz3.Text = 0
            Else
                cbG3.Checked = True
                lgx3.Text = s3GBCode.FixNull(myFStock("sGROOVE3x").Value).ToString
                lgy3.Text = s3GBCode.FixNull(myFStock("sGROOVE3y").Value).ToString
                lgz3.Text = s3GBCode.FixNull(myFStock("sGROOVE3z").Value).ToString
            End If

            If myFStock("sGROOVE4x").Value = 0 And myFStock("sGROOVE4y").Value = 0 Then
                cbG4.Checked = False
                lgx4.Text = 0
                lgy4.Text = 0
                lgz4.Text = 0
            Else
                cbG4.Checked = True
                lgx4.Text = s3GBCode.FixNull(myFStock("sGROOVE4x").Value).ToString
                lgy4.Text = s3GBCode.FixNull(myFStock("sGROOVE4y").Value).ToString
                lgz4.Text = s3GBCode.FixNull(myFStock("sGROOVE4z").Value).ToString
            End If
            ' These run only after every field above has loaded. GetItemImage queries the
            ' structure row again to fetch the picture.
            GetAllEdges()
            UpdateDrawings()
            GetItemImage(RecNo)
            showsideLabels()
        Catch ex As Exception
            Beep()
        End Try
        myRecSet.Close()
    End Sub
    ''' <summary>
    ''' Shows the sIMAGE blob of the stock item in pbDrawing. It writes the blob through an ADODB
    ''' binary stream to the file s3TmpImg.tmp under cnstFILEPATH, then reads that file back as an
    ''' image. An empty recordset or any read failure shows the error message box instead.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As Long)
        Dim stmBLOB As New ADODB.Stream
        Dim objFS As IO.FileStream
        Dim objIMG As Image
        Dim myRec As ADODB.Recordset
        myRec = New Recordset
        Dim myFld As Fields
        Dim sSQL As String = ""
        sSQL = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & myID.ToString
        myRec.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            myFld = myRec.Fields
            ' A Null image clears the picture and shows the no-image label.
            If myFld("sIMAGE").Value Is System.DBNull.Value Then
                pbDrawing.Image = Nothing
                lNoImage.Visible = True
            Else
                With stmBLOB
                    .Type = StreamTypeEnum.adTypeBinary
                    .Open()
                    .Write(myFld("sIMAGE"))
                    ' The same temporary file name is overwritten on every call.
                    .SaveToFile(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With
                stmBLOB = Nothing
                objFS = New System.IO.FileStream(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Try
                    objIMG = Image.FromStream(objFS)
                    ' Image.FromStream needs its stream to stay open, so the image is copied into
                    ' a new Bitmap. The file stream and the first image can then be released in
                    ' the Finally block.
                    pbDrawing.Image = New Bitmap(objIMG)
                    objIMG.Dispose()
                Finally
                    objFS.Close()
                End Try
                lNoImage.Visible = False
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Image for the Item.", "Error", False, False)

        End Try
        myRec.Close()
    End Sub

    ''' <summary>
    ''' Returns the named field from the first row of the given query. It returns Nothing when there
    ''' are no rows or the field lookup fails.
    ''' </summary>
    Public Function GetDATA(ByVal myField As String, ByVal MySQL As String) As Object
        Dim myRs As Recordset
        myRs = New Recordset
        GetDATA = Nothing
        myRs.Open(MySQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            myRs.MoveFirst()
            GetDATA = myRs.Fields(myField).Value
        Catch ex As Exception
        End Try
        myRs.Close()
    End Function
#End Region
    ''' <summary>
    ''' The TOP 1 query has no ORDER BY, so the row taken is whichever one the provider returns
    ''' first. iStockSYSCODE becomes 0 when the table is empty or the read fails.
    ''' </summary>
    Public Sub GetFirstRec()
        'Purpose: Loads First Record from s3STOCKMASTER
        Dim MyRecSet As New Recordset
        Dim sSQL As String = "SELECT TOP 1 * FROM s3STOCKMASTER"
        MyRecSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            MyRecSet.MoveFirst()
            iStockSYSCODE = MyRecSet.Fields("SYSID").Value
        Catch ex As Exception
            iStockSYSCODE = 0
        End Try
        Try
            ' Builds the icon list with the image of PictureBox1 at index 0 and the image of
            ' PictureBox3 at index 1. SetTabImage uses 1 for done and 0 for not done. If this
            ' fails, ImageList1 is used instead.
            Dim myImage1 As Image = PictureBox1.Image
            Dim myImage2 As Image = PictureBox3.Image
            myImgList.Images.Add("0", myImage1)
            myImgList.Images.Add("1", myImage2)
            tcStock.ImageList = myImgList
            chkboxAllTabsDone.ImageList = myImgList
            chkboxAllTabsDone.ImageIndex = 1
            chkboxAllTabsNotDone.ImageList = myImgList
            chkboxAllTabsNotDone.ImageIndex = 0
            chkboxTabDone.ImageList = myImgList
        Catch ex As Exception
            tcStock.ImageList = ImageList1
            chkboxAllTabsDone.ImageList = ImageList1
            chkboxAllTabsNotDone.ImageList = ImageList1
        End Try
        ' The tabs are loaded only after iStockSYSCODE and the tab image list are set, because
        ' UpdateTabImages reads both.
        UpdateTabs(iStockSYSCODE)
        IsTabDone()
        PopSearchProdTypes()
        MyRecSet.Close()
        tbCode.Focus()
    End Sub
    ''' <summary>
    ''' Returns the row count of s3STOCKMASTER. Any failure returns 0.
    ''' </summary>
    Private Function GetStockRecCount() As Long
        Dim cmd As New OleDbCommand
        Dim N As Long = 0
        Try
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = "SELECT COUNT(SYSID) AS myCOUNT FROM s3STOCKMASTER"
            N = CType(cmd.ExecuteScalar(), Long)
        Catch
        End Try
        Return N
    End Function
    ''' <summary>
    ''' Captions are compared literally. A tab with no branch here, such as a suppliers tab, gets
    ''' only its icons, count and caption refreshed. Costing is reloaded through LoadCostVars
    ''' without the record number.
    ''' </summary>
    Private Sub UpdateTabs(ByVal RecNo As Long)
        EditBox.Visible = False
        If tcStock.SelectedTab.Text = "Details" Then
            UpdateDetails(RecNo)
        End If
        If tcStock.SelectedTab.Text = "BOM" Then
            UpdateBom(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Structure" Then
            UpdateStructure(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Ranges" Then
            UpdateRANGES(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Colours" Then
            UpdateColours(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Routing" Then
            UpdateRouting(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Levels" Then
            UpdateLevels(RecNo)
        End If
        If tcStock.SelectedTab.Text = "Costing" Then
            LoadCostVars()
        End If
        UpdateTabImages()
        ' The record count is queried again on every tab update.
        lRecCount.Text = GetStockRecCount.ToString
        myPage.Text = "Stock Records " & lProductCode.Text
    End Sub

    ''' <summary>
    ''' Reads the flags of the record in iStockSYSCODE and sets each tab's icon. A Null flag fails
    ''' the Boolean conversion and lands in the Catch. Tabs after that flag keep their previous
    ''' icons, and the recordset is closed there if it is still open.
    ''' </summary>
    Private Sub UpdateTabImages()
        'Purpose: Goes through the s3STOCKMASTER boolean checks and 
        'applies the red cross image if its check is false (that way the user can see that the tab is incomplete)
        Dim myRs As New Recordset
        Dim sSQL As String = "SELECT * FROM s3STOCKMASTER WHERE SYSID=" & iStockSYSCODE.ToString
        Try
            myRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            myRs.MoveFirst()
            SetTabImage(tpStockRec, myRs.Fields("sc1").Value)
            SetTabImage(tpColour, myRs.Fields("sc2").Value)
            SetTabImage(tpRange, myRs.Fields("sc3").Value)
            SetTabImage(tpStruct, myRs.Fields("sc4").Value)
            SetTabImage(tpBOM, myRs.Fields("sc5").Value)
            SetTabImage(tpSuppliers, myRs.Fields("sc6").Value)
            SetTabImage(tpRoute, myRs.Fields("sc7").Value)
            SetTabImage(tpCosting, myRs.Fields("sc8").Value)
            myRs.Close()
        Catch ex As Exception
            If myRs.State = ObjectStateEnum.adStateOpen Then myRs.Close()

        End Try
        ' IsTabDone runs whether or not the flags loaded.
        IsTabDone()
    End Sub
    ''' <summary>
    ''' True shows image index 1 and False shows index 0; for example, sc3 = False gives tpRange
    ''' index 0.
    ''' </summary>
    Private Sub SetTabImage(ByVal myTab As TabPage, ByVal bVal As Boolean)
        If bVal = True Then
            myTab.ImageIndex = 1
        Else
            myTab.ImageIndex = 0
        End If
    End Sub

#Region " Navigation Controls "
    ''' <summary>
    ''' Moves to the nearest higher SYSID. On the last record nothing is found, so the current
    ''' record and tabs stay as they are. The edge labels are still refreshed.
    ''' </summary>
    Private Sub bNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNext.Click
        Dim myRecSet As New Recordset
        Dim sql As String
        sql = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID>" & iStockSYSCODE.ToString & " ORDER BY SYSID"
        myRecSet.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        'Get next record if avail
        If myRecSet.RecordCount > 0 Then
            myRecSet.MoveFirst()
            iStockSYSCODE = myRecSet.Fields("SYSID").Value
            UpdateTabs(iStockSYSCODE)
        End If
        myRecSet.Close()
        edgechecks()
    End Sub
    ''' <summary>
    ''' Shows each edge and groove label as enabled on Honeydew when its checkbox is ticked, or
    ''' disabled on MistyRose when it is not. It reads the checkboxes, so it must run after
    ''' UpdateStructure has set them.
    ''' </summary>
    Private Sub edgechecks()

        If cbE1.Checked = True Then
            lbl_EDGE_1.Enabled = True
            lbl_EDGE_1.BackColor = Color.Honeydew
        Else
            lbl_EDGE_1.Enabled = False
            lbl_EDGE_1.BackColor = Color.MistyRose
        End If
        If cbE2.Checked = True Then
            lbl_EDGE_2.Enabled = True
            lbl_EDGE_2.BackColor = Color.Honeydew
        Else
            lbl_EDGE_2.Enabled = False
            lbl_EDGE_2.BackColor = Color.MistyRose
        End If

        If cbE3.Checked = True Then
            lbl_EDGE_3.Enabled = True
            lbl_EDGE_3.BackColor = Color.Honeydew
        Else
            lbl_EDGE_3.Enabled = False
            lbl_EDGE_3.BackColor = Color.MistyRose
        End If
        If cbE4.Checked = True Then
            lbl_EDGE_4.Enabled = True
            lbl_EDGE_4.BackColor = Color.Honeydew
        Else
            lbl_EDGE_4.Enabled = False
            lbl_EDGE_4.BackColor = Color.MistyRose
        End If
        If cbG1.Checked = True Then
            lbl_GROOVE_1.Enabled = True
            lbl_GROOVE_1.BackColor = Color.Honeydew
        Else
            lbl_GROOVE_1.Enabled = False
            lbl_GROOVE_1.BackColor = Color.MistyRose
        End If
        If cbG2.Checked = True Then
            lbl_GROOVE_2.Enabled = True
            lbl_GROOVE_2.BackColor = Color.Honeydew
        Else
            lbl_GROOVE_2.Enabled = False
            lbl_GROOVE_2.BackColor = Color.MistyRose
        End If
        If cbG3.Checked = True Then
            lbl_GROOVE_3.Enabled = True
            lbl_GROOVE_3.BackColor = Color.Honeydew
        Else
            lbl_GROOVE_3.Enabled = False
            lbl_GROOVE_3.BackColor = Color.MistyRose
        End If
        If cbG4.Checked = True Then
            lbl_GROOVE_4.Enabled = True
            lbl_GROOVE_4.BackColor = Color.Honeydew
        Else
            lbl_GROOVE_4.Enabled = False
            lbl_GROOVE_4.BackColor = Color.MistyRose
        End If
    End Sub


    ''' <summary>
    ''' Sorting SYSID in descending order makes TOP 1 the nearest lower record. Unlike bNext_Click,
    ''' the edge labels are refreshed only when a previous record exists.
    ''' </summary>
    Private Sub bPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrev.Click
        Dim myRecSet As New Recordset
        Dim sql As String
        sql = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID<" & iStockSYSCODE.ToString & " ORDER BY SYSID desc"
        myRecSet.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        'Get previous record if avail
        If myRecSet.RecordCount > 0 Then
            myRecSet.MoveFirst()
            iStockSYSCODE = myRecSet.Fields("SYSID").Value
            UpdateTabs(iStockSYSCODE)
            edgechecks()
        End If
        myRecSet.Close()

    End Sub
#End Region

End Class 'frmStockRecordsBAK
