' Loads a stock item's Ranges and Structure tabs from the database and moves between stock
' records. GetFirstRec and bNext_Click set the shared iStockSYSCODE and then call UpdateTabs,
' which reloads only the tab whose caption is selected. It then refreshes the tab done-images, the
' record count and the last-costing label. Recordset reads use ADODB on myDad.myConnection, and
' single-value lookups use OleDbCommand on myDad.myOleConnection. UpdateStructure fills the
' dimensions, edges, grooves, material and selling unit, then GetItemImage loads the stored
' drawing. edgechecks then colours the edge and groove labels from the checkbox states, so it must
' run after those boxes are set.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports System.Drawing.Printing

Imports OneBarcode
Imports System.ComponentModel

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid


Imports DevExpress.XtraTreeList

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Imports DevExpress.UserSkins

Imports DevExpress.XtraGrid.Views.Base

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting


Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Ranges Tab "
#Region " UpdateRANGES "
    ' Update the Ranges List
    Private Sub UpdateRANGES(ByVal RecNo As Long)
        Dim TmpRST As New ADODB.Recordset
        Dim rsTmpPrice As New ADODB.Recordset
        Dim RecountrR As Integer
        Dim strRange As String
        Dim strSQL As String
        Dim dblPrice As Double

        Try
            ' Any exception from clearing the list is ignored, so the reload still goes ahead.
            lvRanges.Items.Clear()
        Catch

        End Try

        ' UpdateCode is called with the same record number before the query, as the other tab
        ' loaders here also do.
        UpdateCode(RecNo)

        ' Joins each costing row for this stock item to its range name and keeps only ranges whose
        ' rAVAILABLE is 'TRUE'. Sorting by name gives an alphabetical list.
        strSQL = "SELECT a.*,b.[rRANGENAME]  FROM s3STOCKRANGECOSTING a" & _
                        " INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID" & _
                        " where sSTOCKID=" & RecNo.ToString & _
                        " AND b.rAVAILABLE='TRUE' ORDER BY b.rRANGENAME"
        TmpRST.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        RecountrR = 0
        ' The loop runs only when RecordCount is positive; otherwise the list stays empty but the
        ' resets below still happen.
        If TmpRST.RecordCount > 0 Then
            TmpRST.MoveFirst()
            Do While TmpRST.EOF = False
                ' Each row is read in its own Try, so a bad row shows its exception text and the
                ' loop still moves on to the next row.
                Try

                    strRange = CType(TmpRST.Fields("rRANGENAME").Value, String)
                    Dim Item As ListViewItem = New ListViewItem(strRange)

                    Item.Checked = False

                    ' Format rounds to two decimals as a string, and the assignment turns that
                    ' back into a Double. For example, 12.3456 becomes "12.35" and then 12.35,
                    ' while 12.5 ends up displayed as "12.5".
                    dblPrice = Format(TmpRST.Fields("sLISTPRICE").Value, "0.00")
                    ' Subitem order after the range name is list price, lead time, costing row
                    ' SYSID and range SYSID.
                    Item.SubItems.Add(dblPrice)
                    Item.SubItems.Add(FixNull(TmpRST.Fields("sLEADTIME").Value))
                    Item.SubItems.Add(TmpRST.Fields("SYSID").Value)
                    Item.SubItems.Add(FixNull(TmpRST.Fields("sRANGEID").Value))
                    lvRanges.Items.Add(Item)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                TmpRST.MoveNext()
            Loop

        End If
        TmpRST.Close()


        ' Selection-dependent labels, both supplier lists and the supplier price ID are reset, so
        ' nothing from a previously selected range remains after the reload.
        lRetCost.Text = ""
        lLpInR.Text = ""
        lSelectedRange.Text = ""

        lvSupps.Items.Clear()
        lvSupplierPrices.Items.Clear()

        lblSuppPriceID.Text = 0

        ClearSuppPriceInfo()
        ' Reapplies the current find-box text to the freshly filled list, searching column 0 (the
        ' range name).
        SearchListView(txtFindRangeR.Text, lvRanges, 0)
    End Sub

    ''' <summary>
    ''' Returns the description for a material type SYSID using ExecuteScalar. If the query throws,
    ''' the result is "no data". If there is no matching row, the result is Nothing, which
    ''' UpdateStructure replaces with "Unspecified" after it lands in the label.
    ''' </summary>
    Private Function GetMatType(ByVal SysID As Long) As String
        '------------------------------
        'get the material type
        '------------------------------
        Dim SQL As String
        Dim myCMD As New OleDbCommand
        SQL = "SELECT TOP 1 sDESCRIPTION from s3MATERIALTYPE where SYSID=" & SysID.ToString

        myCMD.Connection = myDad.myOleConnection
        myCMD.CommandText = SQL
        Try
            GetMatType = myCMD.ExecuteScalar
        Catch ex As Exception
            GetMatType = "no data"
        End Try


    End Function

#End Region

#Region " Structure Tab "
    ''' <summary>
    ''' Clears the dimension labels, edge and groove boxes and material label before reading.
    ''' Weight, postal flag, handing and groove sizes are not cleared here, so they keep the
    ''' previous record's values if the read fails early.
    ''' </summary>
    Private Sub UpdateStructure(ByVal RecNo As Long)
        Dim TmpRST As New ADODB.Recordset
        Dim rCostRST As New ADODB.Recordset
        Dim STR As String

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

        STR = "SELECT * FROM s3STOCKSTRUCTURE where sStockID=" & RecNo.ToString
        TmpRST.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)


        Try
            ' MoveFirst throws on an empty recordset and jumps to the Catch. A stock item with no
            ' structure row therefore only beeps and leaves the cleared controls blank.
            TmpRST.MoveFirst()
            ' Should only be one record
            lyd.Text = TmpRST.Fields("sY").Value.ToString
            lXd.Text = TmpRST.Fields("sX").Value.ToString
            lzd.Text = TmpRST.Fields("sZ").Value.ToString

            lWeight.Text = FixNullDbl(TmpRST.Fields("sWEIGHT").Value)
            chkboxPostalItem.Checked = FixNullBool(TmpRST.Fields("sPOSTALITEM").Value)
            ' Edge flags are assigned straight to Checked. A null value throws here, and the whole
            ' rest of the load is skipped.
            cbE1.Checked = (TmpRST.Fields("sEDGE1").Value)
            cbE2.Checked = (TmpRST.Fields("sEDGE2").Value)
            cbE3.Checked = (TmpRST.Fields("sEDGE3").Value)
            cbE4.Checked = (TmpRST.Fields("sEDGE4").Value)


            ' The material type ID is cast to Long for the description lookup, while lMATTYPECODE
            ' keeps the raw ID as text.
            lMatType.Text = GetMatType(CType((TmpRST.Fields("sMATERIALTYPE").Value), Long))
            lMATTYPECODE.Text = TmpRST.Fields("sMATERIALTYPE").Value.ToString
            If lMatType.Text = "" Then
                lMatType.Text = "Unspecified"
            End If
            ' Handing text is looked up by the structure row's sHANDING ID in s3ORDERHANDING.
            lHanding.Text = GetText("hDESCRIPTION", "s3ORDERHANDING", "SYSID=" & TmpRST.Fields("sHANDING").Value.ToString, myDad)
            STR = GetText("sSOLDBY", "s3STOCKDESCRIPTION", "sSTOCKID=" & RecNo.ToString, myDad)

            ' The selling unit code from s3STOCKDESCRIPTION picks one radio button: A is area, E
            ' is each and L is lengths. Any other value, including an empty one, clears all three.
            Select Case STR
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


            ' A groove counts as present only when its x or y size is nonzero; z is not tested.
            ' For example, x=0, y=0, z=5 leaves the box unchecked and shows 0 for all three sizes.
            If TmpRST.Fields("sGROOVE1x").Value = 0 And TmpRST.Fields("sGROOVE1y").Value = 0 Then
                cbG1.Checked = False
                lgx1.Text = (0)
                lgy1.Text = (0)
                lgz1.Text = (0)
            Else
                cbG1.Checked = True
                lgx1.Text = FixNull(TmpRST.Fields("sGROOVE1x").Value).ToString
                lgy1.Text = FixNull(TmpRST.Fields("sGROOVE1y").Value).ToString
                lgz1.Text = FixNull(TmpRST.Fields("sGROOVE1z").Value).ToString
            End If

            If TmpRST.Fields("sGROOVE2x").Value = 0 And TmpRST.Fields("sGROOVE2y").Value = 0 Then
                cbG2.Checked = False
                lgx2.Text = (0)
                lgy2.Text = (0)
                lgz2.Text = (0)
            Else
                cbG2.Checked = True
                lgx2.Text = FixNull(TmpRST.Fields("sGROOVE2x").Value).ToString
                lgy2.Text = FixNull(TmpRST.Fields("sGROOVE2y").Value).ToString
                lgz2.Text = FixNull(TmpRST.Fields("sGROOVE2z").Value).ToString
            End If

            If TmpRST.Fields("sGROOVE3x").Value = 0 And TmpRST.Fields("sGROOVE3y").Value = 0 Then
                cbG3.Checked = False
                lgx3.Text = (0)
                lgy3.Text = (0)
                lgz3.Text = (0)
            Else
                cbG3.Checked = True
                lgx3.Text = FixNull(TmpRST.Fields("sGROOVE3x").Value).ToString
                lgy3.Text = FixNull(TmpRST.Fields("sGROOVE3y").Value).ToString
                lgz3.Text = FixNull(TmpRST.Fields("sGROOVE3z").Value).ToString
            End If

            If TmpRST.Fields("sGROOVE4x").Value = 0 And TmpRST.Fields("sGROOVE4y").Value = 0 Then
                cbG4.Checked = False
                lgx4.Text = (0)
                lgy4.Text = (0)
                lgz4.Text = (0)
            Else
                cbG4.Checked = True
                lgx4.Text = FixNull(TmpRST.Fields("sGROOVE4x").Value).ToString
                lgy4.Text = FixNull(TmpRST.Fields("sGROOVE4y").Value).ToString
                lgz4.Text = FixNull(TmpRST.Fields("sGROOVE4z").Value).ToString
            End If

            ' These run only after every field above loaded without error. GetItemImage queries
            ' the same table again to fetch the image column.
            GetAllEdges()
            UpdateDrawings()
            GetItemImage(RecNo)
            showsideLabels()
        Catch ex As Exception

            ' Failure is signalled only by a beep, with no message.
            Beep()
        End Try

        TmpRST.Close()

    End Sub
    ''' <summary>
    ''' Copies the binary sIMAGE field through an ADODB.Stream into the fixed file cnstFILEPATH
    ''' &amp; "s3TmpImg.tmp", overwriting it each time, and then loads that file into pbDrawing. If
    ''' there is no row, the field access throws and the error message box is shown.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As Long)
        Dim fs As System.IO.FileStream = Nothing
        Dim objStream As New ADODB.Stream
        Dim objImage As Image
        Dim tmpRST As New ADODB.Recordset
        Dim tmpSQL As String = ""

        tmpSQL = "SELECT * FROM s3STOCKSTRUCTURE" & _
                    " WHERE sSTOCKID=" & myID.ToString

        tmpRST.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        Try
            ' A null image clears the picture box and shows the no-image label instead.
            If tmpRST.Fields("sIMAGE").Value Is System.DBNull.Value Then
                pbDrawing.Image = Nothing
                lNoImage.Visible = True
            Else

                With objStream
                    .Type = ADODB.StreamTypeEnum.adTypeBinary
                    .Open()
                    .Write(tmpRST.Fields("sIMAGE"))
                    .SaveToFile(cnstFILEPATH & "s3TmpImg.tmp", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With
                objStream = Nothing

                'Load the image into a PictureBox control
                fs = New System.IO.FileStream(cnstFILEPATH & "s3TmpImg.tmp", IO.FileMode.Open, IO.FileAccess.Read)

                objImage = Image.FromStream(fs)
                ' GDI+ needs the source stream to stay open for the life of an image read from it.
                ' Copying into a new Bitmap allows objImage to be disposed and the file stream
                ' closed straight away.
                pbDrawing.Image = New Bitmap(objImage)
                objImage.Dispose()

                fs.Close()
                lNoImage.Visible = False
            End If

        Catch ex As Exception
            ' Closes the temp file on error so that the next load can open it again.
            If fs IsNot Nothing Then fs.Close()
            cMsgBoxOK("Ok", "There was an Error Retrieving the Image for the Item.", "Error", False, False)
        End Try

        tmpRST.Close()


    End Sub

#End Region

#Region " BOM class "

    ''' <summary>
    ''' Runs any SQL and returns the named field of the first row. If there are no rows or the field
    ''' is missing, the exception is swallowed and Nothing is returned. The Open call is outside the
    ''' Try, so invalid SQL still throws to the caller.
    ''' </summary>
    Public Function GetDATA(ByVal myField As String, ByVal MySQL As String) As Object
        Dim MyRst As New ADODB.Recordset
        Dim Outvalue As Object = Nothing
        MyRst.Open(MySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        Try
            MyRst.MoveFirst()
            Outvalue = MyRst.Fields(myField).Value
        Catch ex As Exception

        End Try
        MyRst.Close()
        Return Outvalue
    End Function
#End Region
#End Region

#Region "RECORD CONTROLS"
    Public Sub GetFirstRec()
        '--------------------------------------------------------------------
        'DESCRIPTION:       GOTO the first record in the list
        '                   update the data
        '--------------------------------------------------------------------

        Dim TmpRST As New ADODB.Recordset
        ' Loads the first row that the unordered TOP 1 query returns. The costing label shows the
        ' SCOSTTYPE of the first colour row for that item.
        Dim myCMD As New OleDbCommand

        myCMD.Connection = myDad.myOleConnection

        TmpRST.Open("SELECT TOP 1 * FROM s3STOCKMASTER", myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        Try
            TmpRST.MoveFirst()
            iStockSYSCODE = TmpRST.Fields("SYSID").Value
            myCMD.CommandText = "SELECT SCOSTTYPE FROM S3STOCKCOLOURS WHERE SSTOCKID = " & iStockSYSCODE
            Me.LabelControl1.Text = "Last costing run: " & FixNull(myCMD.ExecuteScalar)
        Catch ex As Exception
            ' With no stock rows the shared ID becomes 0, and UpdateTabs is still called with it.
            iStockSYSCODE = 0
        End Try
        Try
            Dim myImageNotDone As Image = Me.PictureBox1.Image
            Dim myImageDone As Image = Me.PictureBox3.Image

            ' The not-done image is added before the done image, so when the list starts empty
            ' they sit at indexes 0 and 1, which SetTabImage relies on. Integer keys are converted
            ' to strings by the Add(String, Image) overload.
            myImgList.Images.Add(0, myImageNotDone)
            myImgList.Images.Add(1, myImageDone)

            Me.tcStock.ImageList = myImgList

            Me.chkboxAllTabsDone.ImageList = myImgList
            Me.chkboxAllTabsDone.ImageIndex = 1

            Me.chkboxAllTabsNotDone.ImageList = myImgList
            Me.chkboxAllTabsNotDone.ImageIndex = 0

            Me.chkboxTabDone.ImageList = myImgList
        Catch ex As Exception
            ' If building the list throws, the designer's ImageList1 is used instead.
            ' chkboxTabDone keeps whatever list it already had.
            Me.tcStock.ImageList = Me.ImageList1
            Me.chkboxAllTabsDone.ImageList = Me.ImageList1
            Me.chkboxAllTabsNotDone.ImageList = Me.ImageList1
        End Try

        Call UpdateTabs(iStockSYSCODE)
        IsTabDone()
        PopSearchProdTypes()
        TmpRST.Close()
        tbCode.Focus()
    End Sub
    ''' <summary>
    ''' Returns the number of stock master rows, or 0 if the query throws.
    ''' </summary>
    Private Function GetStockRecCount() As Long
        Dim myCMD As New OleDbCommand

        GetStockRecCount = 0
        Try
            myCMD.Connection = myDad.myOleConnection
            myCMD.CommandText = "SELECT COUNT(SYSID) AS myCOUNT FROM s3STOCKMASTER"
            GetStockRecCount = myCMD.ExecuteScalar
        Catch

        End Try
    End Function
    ''' <summary>
    ''' Only the selected tab is reloaded, chosen by comparing its caption text. A renamed caption
    ''' silently loads nothing, but the images, count and costing label below still refresh.
    ''' </summary>
    Private Sub UpdateTabs(ByVal RecNo As Long)

        Me.EditBox.Visible = False

        Dim myCMD As New OleDbCommand
        myCMD.Connection = myDad.myOleConnection

        If Me.tcStock.SelectedTab.Text = "Details" Then UpdateDetails(RecNo)
        If Me.tcStock.SelectedTab.Text = "BOM" Then UpdateBom(RecNo)
        If Me.tcStock.SelectedTab.Text = "Structure" Then UpdateStructure(RecNo)
        If Me.tcStock.SelectedTab.Text = "Ranges" Then UpdateRANGES(RecNo)
        If Me.tcStock.SelectedTab.Text = "Colours" Then UpdateColours(RecNo)
        If Me.tcStock.SelectedTab.Text = "Routing" Then UpdateRouting(RecNo)
        If Me.tcStock.SelectedTab.Text = "Levels" Then UpdateLevels(RecNo)
        ' In a single-line If, the colon keeps LoadCostVars inside the Then clause, so it runs
        ' only for the Costing tab.
        If Me.tcStock.SelectedTab.Text = "Costing" Then UpdateCode(RecNo) : LoadCostVars()
        If Me.tcStock.SelectedTab.Text = "Stock Documents" Then UpdateCode(RecNo)

        UpdateTabImages()
        Me.lRecCount.Text = GetStockRecCount().ToString
        myPage.Text = "Stock Records " & Me.lProductCode.Text


        ' Uses the shared iStockSYSCODE rather than RecNo; the callers shown here always pass that
        ' same value.
        myCMD.CommandText = "SELECT SCOSTTYPE FROM S3STOCKCOLOURS WHERE SSTOCKID = " & iStockSYSCODE
        Try
            Me.LabelControl1.Text = "Last costing run: " & FixNull(myCMD.ExecuteScalar)
        Catch ex As Exception
            Me.LabelControl1.Text = "Last costing run: N/A"
        End Try
    End Sub

    ''' <summary>
    ''' Reads the eight completion flags sc1 to sc8 of the current master row and maps each one to a
    ''' fixed tab. A null flag makes CType throw, and the tabs after it keep their old images. The
    ''' recordset is closed if it is still open. IsTabDone runs in both cases.
    ''' </summary>
    Private Sub UpdateTabImages()
        Dim rsMaster As New ADODB.Recordset

        Dim STR As String = "SELECT * FROM s3STOCKMASTER" & _
        " WHERE SYSID=" & iStockSYSCODE.ToString

        Try
            rsMaster.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
            rsMaster.MoveFirst()

            SetTabImage(Me.tpStockRec, CType((rsMaster.Fields("sc1").Value), Boolean))
            SetTabImage(Me.tpColour, CType((rsMaster.Fields("sc2").Value), Boolean))
            SetTabImage(Me.tpRange, CType((rsMaster.Fields("sc3").Value), Boolean))
            SetTabImage(Me.tpStruct, CType((rsMaster.Fields("sc4").Value), Boolean))
            SetTabImage(Me.tpBOM, CType((rsMaster.Fields("sc5").Value), Boolean))
            SetTabImage(Me.tpSuppliers, CType((rsMaster.Fields("sc6").Value), Boolean))
            SetTabImage(Me.tpRoute, CType((rsMaster.Fields("sc7").Value), Boolean))
            SetTabImage(Me.tpCosting, CType((rsMaster.Fields("sc8").Value), Boolean))
            rsMaster.Close()

        Catch ex As Exception
            If rsMaster.State = ADODB.ObjectStateEnum.adStateOpen Then rsMaster.Close()
        End Try

        IsTabDone()
    End Sub

    ''' <summary>
    ''' A true flag selects image index 1, the done image, and a false flag selects index 0, the
    ''' not-done image.
    ''' </summary>
    Private Sub SetTabImage(ByVal myTab As TabPage, ByVal bVal As Boolean)
        If bVal Then
            myTab.ImageIndex = 1
        Else
            myTab.ImageIndex = 0
        End If

    End Sub
#End Region

    Private Sub bNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNext.Click
        Dim TmpRST As New ADODB.Recordset
        Dim STR As String

        ' Picks the next higher SYSID. On the last record no row comes back, so the current ID and
        ' tabs stay unchanged.
        STR = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID>" & iStockSYSCODE.ToString & " ORDER BY SYSID"
        TmpRST.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        If TmpRST.RecordCount > 0 Then
            TmpRST.MoveFirst()
            iStockSYSCODE = (CType((TmpRST.Fields("SYSID").Value), Long))
            Call UpdateTabs(iStockSYSCODE)
        End If
        TmpRST.Close()
        ' Runs even when the Structure tab is not selected. In that case it colours the labels
        ' from whatever the edge and groove boxes last held.
        edgechecks()

    End Sub


    ''' <summary>
    ''' For each of the four edges and four grooves, a checked box makes its label enabled with a
    ''' Honeydew background. An unchecked box makes the label disabled with a MistyRose background.
    ''' </summary>
    Private Sub edgechecks()
        '--------------------------------------------
        'show the edges
        '--------------------------------------------

        If Me.cbE1.Checked = True Then
            Me.lbl_EDGE_1.Enabled = True
            Me.lbl_EDGE_1.BackColor = Color.Honeydew
        Else
            Me.lbl_EDGE_1.Enabled = False
            Me.lbl_EDGE_1.BackColor = Color.MistyRose
        End If

        If Me.cbE2.Checked = True Then
            Me.lbl_EDGE_2.Enabled = True
            Me.lbl_EDGE_2.BackColor = Color.Honeydew
        Else
            Me.lbl_EDGE_2.Enabled = False
            Me.lbl_EDGE_2.BackColor = Color.MistyRose
        End If

        If Me.cbE3.Checked = True Then
            Me.lbl_EDGE_3.Enabled = True
            Me.lbl_EDGE_3.BackColor = Color.Honeydew
        Else
            Me.lbl_EDGE_3.Enabled = False
            Me.lbl_EDGE_3.BackColor = Color.MistyRose
        End If

        If Me.cbE4.Checked = True Then
            Me.lbl_EDGE_4.Enabled = True
            Me.lbl_EDGE_4.BackColor = Color.Honeydew
        Else
            Me.lbl_EDGE_4.Enabled = False
            Me.lbl_EDGE_4.BackColor = Color.MistyRose
        End If

        If cbG1.Checked = True Then
            Me.lbl_GROOVE_1.Enabled = True
            Me.lbl_GROOVE_1.BackColor = Color.Honeydew
        Else
            Me.lbl_GROOVE_1.Enabled = False

            Me.lbl_GROOVE_1.BackColor = Color.MistyRose
        End If

        If cbG2.Checked = True Then
            Me.lbl_GROOVE_2.Enabled = True
            Me.lbl_GROOVE_2.BackColor = Color.Honeydew
        Else
            Me.lbl_GROOVE_2.Enabled = False

            Me.lbl_GROOVE_2.BackColor = Color.MistyRose
        End If

        If cbG3.Checked = True Then
            Me.lbl_GROOVE_3.Enabled = True
            Me.lbl_GROOVE_3.BackColor = Color.Honeydew
        Else
            Me.lbl_GROOVE_3.Enabled = False

            lbl_GROOVE_3.BackColor = Color.MistyRose
        End If

        If cbG4.Checked = True Then
            lbl_GROOVE_4.Enabled = True
            lbl_GROOVE_4.BackColor = Color.Honeydew
        Else
            Me.lbl_GROOVE_4.Enabled = False
            Me.lbl_GROOVE_4.BackColor = Color.MistyRose
        End If

    End Sub


End Class
