Partial Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode

        '
        'grdCColoursPopup
        '
        grdCColoursPopup.MainView = grdViewColoursPopup
        grdCColoursPopup.Name = "grdCColoursPopup"
        grdCColoursPopup.Size = New System.Drawing.Size(501, 142)
        grdCColoursPopup.TabIndex = 0
        grdCColoursPopup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {grdViewColoursPopup, Me.GridView7})
        '
        'grdViewColoursPopup
        '
        Me.grdViewColoursPopup.GridControl = Me.grdCColoursPopup
        Me.grdViewColoursPopup.Name = "grdViewColoursPopup"
        Me.grdViewColoursPopup.OptionsView.ShowGroupPanel = False
        '
        'GridView7
        '
        Me.GridView7.GridControl = Me.grdCColoursPopup
        Me.GridView7.Name = "GridView7"
        '
        'bulkCopyPopup
        '
        Me.bulkCopyPopup.Controls.Add(Me.grdCBulkCopy)
        Me.bulkCopyPopup.Location = New System.Drawing.Point(7, 278)
        Me.bulkCopyPopup.Name = "bulkCopyPopup"
        Me.bulkCopyPopup.Size = New System.Drawing.Size(501, 142)
        Me.bulkCopyPopup.TabIndex = 4
        '
        'grdCBulkCopy
        '
        Me.grdCBulkCopy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCBulkCopy.Location = New System.Drawing.Point(0, 0)
        Me.grdCBulkCopy.MainView = Me.grdViewBulkCopy
        Me.grdCBulkCopy.Name = "grdCBulkCopy"
        Me.grdCBulkCopy.Size = New System.Drawing.Size(501, 142)
        Me.grdCBulkCopy.TabIndex = 0
        Me.grdCBulkCopy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewBulkCopy, Me.GridView4})
        '
        'grdViewBulkCopy
        '
        Me.grdViewBulkCopy.GridControl = Me.grdCBulkCopy
        Me.grdViewBulkCopy.Name = "grdViewBulkCopy"
        Me.grdViewBulkCopy.OptionsView.ShowGroupPanel = False
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.grdCBulkCopy
        Me.GridView4.Name = "GridView4"
        '
        'BOMPopUP
        '
        Me.BOMPopUP.Controls.Add(Me.grdCBOMResults)
        Me.BOMPopUP.Location = New System.Drawing.Point(9, 0)
        Me.BOMPopUP.Name = "BOMPopUP"
        Me.BOMPopUP.Size = New System.Drawing.Size(501, 137)
        Me.BOMPopUP.TabIndex = 3
        '
        'grdCBOMResults
        '
        Me.grdCBOMResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCBOMResults.Location = New System.Drawing.Point(0, 0)
        Me.grdCBOMResults.MainView = Me.grdViewBOMResults
        Me.grdCBOMResults.Name = "grdCBOMResults"
        Me.grdCBOMResults.Size = New System.Drawing.Size(501, 137)
        Me.grdCBOMResults.TabIndex = 1
        Me.grdCBOMResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewBOMResults})
        '
        'grdViewBOMResults
        '
        Me.grdViewBOMResults.GridControl = Me.grdCBOMResults
        Me.grdViewBOMResults.Name = "grdViewBOMResults"
        Me.grdViewBOMResults.OptionsView.ShowGroupPanel = False
        '
        'RangesPopUP
        '
        Me.RangesPopUP.Controls.Add(Me.grdCRangesPopup)
        Me.RangesPopUP.Location = New System.Drawing.Point(7, 142)
        Me.RangesPopUP.Name = "RangesPopUP"
        Me.RangesPopUP.Size = New System.Drawing.Size(501, 130)
        Me.RangesPopUP.TabIndex = 2
        '
        'grdCRangesPopup
        '
        Me.grdCRangesPopup.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.RelationName = "Level1"
        Me.grdCRangesPopup.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdCRangesPopup.Location = New System.Drawing.Point(0, 0)
        Me.grdCRangesPopup.MainView = Me.grdViewRangesPopup
        Me.grdCRangesPopup.Name = "grdCRangesPopup"
        Me.grdCRangesPopup.Size = New System.Drawing.Size(501, 130)
        Me.grdCRangesPopup.TabIndex = 0
        Me.grdCRangesPopup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewRangesPopup, Me.GridView5})
        '
        'grdViewRangesPopup
        '
        Me.grdViewRangesPopup.GridControl = Me.grdCRangesPopup
        Me.grdViewRangesPopup.Name = "grdViewRangesPopup"
        Me.grdViewRangesPopup.OptionsView.ShowGroupPanel = False
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.grdCRangesPopup
        Me.GridView5.Name = "GridView5"
        '
        'tbStructure
        '
        Me.tbStructure.Name = "tbStructure"
        Me.tbStructure.Size = New System.Drawing.Size(720, 513)
        Me.tbStructure.Text = "Structure"
        '
        'tbRouting
        '
        Me.tbRouting.Name = "tbRouting"
        Me.tbRouting.Size = New System.Drawing.Size(720, 513)
        Me.tbRouting.Text = "Routing"
        '
        'tbColours
        '
        Me.tbColours.Name = "tbColours"
        Me.tbColours.Size = New System.Drawing.Size(720, 513)
        Me.tbColours.Text = "Colours"
        '
        'tbRanges
        '
        Me.tbRanges.Name = "tbRanges"
        Me.tbRanges.Size = New System.Drawing.Size(720, 513)
        Me.tbRanges.Text = "Ranges"
        '
        'tbBOM
        '
        Me.tbBOM.Name = "tbBOM"
        Me.tbBOM.Size = New System.Drawing.Size(720, 513)
        Me.tbBOM.Text = "BOM"
        '
        'tbLevels
        '
        Me.tbLevels.Name = "tbLevels"
        Me.tbLevels.Size = New System.Drawing.Size(720, 513)
        Me.tbLevels.Text = "Levels"
        '
        'tbCosting
        '
        Me.tbCosting.Name = "tbCosting"
        Me.tbCosting.Size = New System.Drawing.Size(720, 513)
        Me.tbCosting.Text = "Costing"
        '
        'tbOrders
        '
        Me.tbOrders.Name = "tbOrders"
        Me.tbOrders.Size = New System.Drawing.Size(720, 513)
        Me.tbOrders.Text = "Orders"
        '
        'tbDocuments
        '
        Me.tbDocuments.Name = "tbDocuments"
        Me.tbDocuments.Size = New System.Drawing.Size(720, 513)
        Me.tbDocuments.Text = "Documents"
        '
        'spCSideBar
        '
        Me.spCSideBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCSideBar.Horizontal = False
        Me.spCSideBar.Location = New System.Drawing.Point(0, 0)
        Me.spCSideBar.Name = "spCSideBar"
        '
        'spCSideBar.Panel1
        '
        Me.spCSideBar.Panel1.Controls.Add(Me.btnPrevCode)
        Me.spCSideBar.Panel1.Controls.Add(Me.btnRecordSearch)
        Me.spCSideBar.Panel1.Controls.Add(Me.chLBCatalogues)
        Me.spCSideBar.Panel1.Controls.Add(Me.LabelControl)
        Me.spCSideBar.Panel1.Controls.Add(Me.txtDescSearch)
        Me.spCSideBar.Panel1.Controls.Add(Me.LabelControl1)
        Me.spCSideBar.Panel1.Controls.Add(Me.cboxProdTypeSearch)
        Me.spCSideBar.Panel1.Controls.Add(Me.LabelControl3)
        Me.spCSideBar.Panel1.Controls.Add(Me.chLBSearchBy)
        Me.spCSideBar.Panel1.Controls.Add(Me.chFuzzy)
        Me.spCSideBar.Panel1.Controls.Add(Me.chUnPub)
        Me.spCSideBar.Panel1.Controls.Add(Me.txtStockSearch)
        Me.spCSideBar.Panel1.Text = "Panel1"
        '
        'spCSideBar.Panel2
        '
        Me.spCSideBar.Panel2.Controls.Add(Me.grdStockSearch)
        Me.spCSideBar.Panel2.Controls.Add(Me.txtNumFound)
        Me.spCSideBar.Panel2.Text = "Panel2"
        Me.spCSideBar.Size = New System.Drawing.Size(138, 582)
        Me.spCSideBar.SplitterPosition = 370
        Me.spCSideBar.TabIndex = 0
        Me.spCSideBar.Text = "SplitContainerControl1"
        '
        'btnPrevCode
        '
        Me.btnPrevCode.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPrevCode.Location = New System.Drawing.Point(0, 324)
        Me.btnPrevCode.Name = "btnPrevCode"
        Me.btnPrevCode.Size = New System.Drawing.Size(138, 23)
        Me.btnPrevCode.TabIndex = 12
        Me.btnPrevCode.Text = "Go Back To Prev Code"
        '
        'btnRecordSearch
        '
        Me.btnRecordSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRecordSearch.Location = New System.Drawing.Point(0, 297)
        Me.btnRecordSearch.Name = "btnRecordSearch"
        Me.btnRecordSearch.Size = New System.Drawing.Size(138, 27)
        Me.btnRecordSearch.TabIndex = 5
        Me.btnRecordSearch.Text = "Search Stock Records"
        '
        'chLBCatalogues
        '
        Me.chLBCatalogues.CheckOnClick = True
        Me.chLBCatalogues.Dock = System.Windows.Forms.DockStyle.Top
        Me.chLBCatalogues.Location = New System.Drawing.Point(0, 226)
        Me.chLBCatalogues.Name = "chLBCatalogues"
        Me.chLBCatalogues.Size = New System.Drawing.Size(138, 71)
        Me.chLBCatalogues.TabIndex = 13
        '
        'LabelControl
        '
        Me.LabelControl.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl.Appearance.Options.UseFont = True
        Me.LabelControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl.Location = New System.Drawing.Point(0, 213)
        Me.LabelControl.Name = "LabelControl"
        Me.LabelControl.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl.TabIndex = 14
        Me.LabelControl.Text = "Range Catalogue"
        '
        'txtDescSearch
        '
        Me.txtDescSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtDescSearch.Location = New System.Drawing.Point(0, 193)
        Me.txtDescSearch.Name = "txtDescSearch"
        Me.txtDescSearch.Size = New System.Drawing.Size(138, 20)
        Me.txtDescSearch.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 180)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Description Search"
        '
        'cboxProdTypeSearch
        '
        Me.cboxProdTypeSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxProdTypeSearch.Location = New System.Drawing.Point(0, 160)
        Me.cboxProdTypeSearch.Name = "cboxProdTypeSearch"
        Me.cboxProdTypeSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxProdTypeSearch.Size = New System.Drawing.Size(138, 20)
        Me.cboxProdTypeSearch.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl3.Location = New System.Drawing.Point(0, 147)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "Product Type"
        '
        'chLBSearchBy
        '
        Me.chLBSearchBy.Appearance.BackColor = System.Drawing.Color.White
        Me.chLBSearchBy.Appearance.Options.UseBackColor = True
        Me.chLBSearchBy.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.chLBSearchBy.CheckOnClick = True
        Me.chLBSearchBy.Dock = System.Windows.Forms.DockStyle.Top
        Me.chLBSearchBy.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Code Search", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Customer Type"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Desc Search"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Supplier Code"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Supplier Name")})
        Me.chLBSearchBy.Location = New System.Drawing.Point(0, 58)
        Me.chLBSearchBy.Name = "chLBSearchBy"
        Me.chLBSearchBy.Size = New System.Drawing.Size(138, 89)
        Me.chLBSearchBy.TabIndex = 6
        '
        'chFuzzy
        '
        Me.chFuzzy.Dock = System.Windows.Forms.DockStyle.Top
        Me.chFuzzy.Location = New System.Drawing.Point(0, 39)
        Me.chFuzzy.Name = "chFuzzy"
        Me.chFuzzy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chFuzzy.Properties.Appearance.Options.UseFont = True
        Me.chFuzzy.Properties.Caption = "Fuzzy Search"
        Me.chFuzzy.Size = New System.Drawing.Size(138, 19)
        Me.chFuzzy.TabIndex = 3
        '
        'chUnPub
        '
        Me.chUnPub.Dock = System.Windows.Forms.DockStyle.Top
        Me.chUnPub.Location = New System.Drawing.Point(0, 20)
        Me.chUnPub.Name = "chUnPub"
        Me.chUnPub.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chUnPub.Properties.Appearance.Options.UseFont = True
        Me.chUnPub.Properties.Caption = "Inc Unpublished"
        Me.chUnPub.Size = New System.Drawing.Size(138, 19)
        Me.chUnPub.TabIndex = 8
        '
        'txtStockSearch
        '
        Me.txtStockSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtStockSearch.Location = New System.Drawing.Point(0, 0)
        Me.txtStockSearch.Name = "txtStockSearch"
        Me.txtStockSearch.Size = New System.Drawing.Size(138, 20)
        Me.txtStockSearch.TabIndex = 4
        '
        'grdStockSearch
        '
        Me.grdStockSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStockSearch.Location = New System.Drawing.Point(0, 18)
        Me.grdStockSearch.MainView = Me.grdViewStockSearch
        Me.grdStockSearch.Name = "grdStockSearch"
        Me.grdStockSearch.Size = New System.Drawing.Size(138, 188)
        Me.grdStockSearch.TabIndex = 0
        Me.grdStockSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewStockSearch})
        '
        'grdViewStockSearch
        '
        Me.grdViewStockSearch.GridControl = Me.grdStockSearch
        Me.grdViewStockSearch.Name = "grdViewStockSearch"
        Me.grdViewStockSearch.OptionsBehavior.Editable = False
        Me.grdViewStockSearch.OptionsMenu.EnableGroupPanelMenu = False
        Me.grdViewStockSearch.OptionsView.ShowGroupPanel = False
        '
        'txtNumFound
        '
        Me.txtNumFound.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNumFound.Location = New System.Drawing.Point(0, 0)
        Me.txtNumFound.Name = "txtNumFound"
        Me.txtNumFound.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtNumFound.Properties.ReadOnly = True
        Me.txtNumFound.Size = New System.Drawing.Size(138, 18)
        Me.txtNumFound.TabIndex = 20
        Me.txtNumFound.Visible = False
        '
        'rbPgDetails
        '
        Me.rbPgDetails.ApplicationIcon = Nothing
        Me.rbPgDetails.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Details Page", New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")), New DevExpress.XtraBars.BarManagerCategory("Ranges Page", New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")), New DevExpress.XtraBars.BarManagerCategory("BOM", New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")), New DevExpress.XtraBars.BarManagerCategory("Colours", New System.Guid("00a0edf4-137b-4457-ac14-e0196bbaa4ab")), New DevExpress.XtraBars.BarManagerCategory("Routing", New System.Guid("9cbcb84b-3e60-4df6-9b4a-d2d18f5690aa")), New DevExpress.XtraBars.BarManagerCategory("Structure", New System.Guid("850af60b-7c26-471c-9789-e6ef39104ee6"))})
        Me.rbPgDetails.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.rbLevItemTypeSearch, Me.rbStockSearch, Me.rbBOMCompSearch, Me.rbRepBOMComp, Me.brBOMReplace, Me.rbTxtNewItem, Me.rbBtnNewItem, Me.rbBtnImportCode, Me.rbBtnCopyCode, Me.rbBtnUniqueCode, Me.rbTxtCopyTo, Me.BarStaticItem1, Me.BarStaticItem2, Me.rbTxtNewDesc, Me.brBtnMenuNew, Me.brBtnMenuCopy, Me.brBtnMenuImport, Me.rbTxtDPower, Me.BarStaticItem3, Me.BarEditItem2, Me.brPriceChange, Me.rbBtnCopyRouting, Me.brTxtRouting, Me.brSelRanges, Me.brBtnSelectRanges, Me.brBtnListByPerc, Me.brBtnRemRange, Me.brBtnChangeAllProd, Me.brBtnClear, Me.brRRdGrp, Me.brBOMBtn1, Me.brBOMStockType, Me.brBOMX, Me.brBOMY, Me.rbBOMCompSearch2, Me.brBOMMatType, Me.brSearchBtnBOMTools, Me.brBOMMenuSearch, Me.brBOMMenuReplace, Me.btTxtColCopyProd, Me.btBtnColCopy, Me.btBtnRoutCopy, Me.btTxtRoutCopyProd, Me.brBtnStrucCopy, Me.brTxtStrucCopyProd, Me.BarStaticItem4, Me.chRouteRoundPrice, Me.BarStaticItem5, Me.brRangesPriceChange2, Me.BarButtonGroup1, Me.brBtnNewItemCancel, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarEditItem3, Me.brChLPrice, Me.brChDPrice, Me.brChRPrice, Me.brRGCosting, Me.rgDetailPricing, Me.BarStaticItem8, Me.BarStaticItem9, Me.brBOMSearchResInfo, Me.btStrucChkTexture, Me.btStrucChkPartLabels, Me.btStrucChkSideLabels, Me.BarStaticItem10, Me.BarStaticItem11, Me.BarStaticItem12, Me.btnSelectCopyRanges, Me.cmbRangesProdType1, Me.cmbRangesProdType2, Me.BarButtonGroup2, Me.rdGroupForRangesType, Me.rbRangeProdCode, Me.brRangeBtnTestFilter, Me.BarStaticItem13, Me.brRangeBtnCopy, Me.brRangeBtnRemove, Me.pbRangeCopy, Me.BarStaticItem14, Me.btnRangesChooseFile, Me.btnRangeCopyResults, Me.brRangeMenuPricingBtn, Me.brRangeMenuCopyBtn, Me.brRangeBtnFilterBy, Me.brRangeBtnByFile, Me.BarEditItem4, Me.brRangesCopyFileGrid, Me.BarEditItem5, Me.grdCopyRanges, Me.brBOMResults, Me.rdGroupForRanges, Me.brProgBarBulkItemCopy, Me.rbBtnChooseBulkCopyFile, Me.rbBtnStartBulkCopy, Me.rbBtnCopyBulkCopyResults, Me.rbChkRepProdBulkCopy, Me.rbChRepMatBulCopy, Me.rbTextBulkCopy, Me.rbPopUpEditCSVBulkCopy, Me.btBtnColourCopyTools1, Me.btBtnColourCopyTools2, Me.grdCopyColours, Me.rbCBRangeCatalogue})
        Me.rbPgDetails.Location = New System.Drawing.Point(0, 0)
        Me.rbPgDetails.MaxItemId = 186
        Me.rbPgDetails.Name = "rbPgDetails"
        Me.rbPgDetails.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbDetails, Me.rbStructure, Me.rbRouting, Me.rbColours, Me.rbRanges, Me.rbBOM, Me.rbLevels, Me.rbCosting, Me.rbOrders, Me.rbDocuments})
        Me.rbPgDetails.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repBOMStockType, Me.repForBOMSearch, Me.repForBOMCompSearch, Me.repForRepComp, Me.repDetTxtStock, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.repForPercOrMoney, Me.RepositoryItemSpinEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemGridLookUpEdit1, Me.repForRadioGroupCosting, Me.RepositoryItemSpinEdit2, Me.repGridBomResults, Me.repBOMStockType2, Me.repForBOMX, Me.repForBOMY, Me.RepositoryItemTextEdit5, Me.repForBOMMatType, Me.RepositoryItemTextEdit6, Me.RepositoryItemTextEdit7, Me.RepositoryItemTextEdit8, Me.repForRouteLiftPrice, Me.repForRouteDropPrice, Me.repForRouteRoundPrice, Me.RepositoryItemSpinEdit3, Me.RepositoryItemCheckEdit1, Me.repCopyLiftPrice, Me.repCopyDropPrice, Me.repCopyRoundPrice, Me.repCosting, Me.RepositoryItemRadioGroup2, Me.repForDetailPricing, Me.repForStrucChkTexture, Me.repForStrucChkPartLabels, Me.repForStrucChkSideLabels, Me.RepositoryItemCheckEdit5, Me.repForRangesProdType1, Me.repForRangesTypeOrMaterial, Me.repForRangesProdType2, Me.repForRangesBoughtIn, Me.repForRangeProdCode, Me.repForPbRangeCopy, Me.RepositoryItemGridLookUpEdit2, Me.repForRangesCopyByFileGrid, Me.RepositoryItemGridLookUpEdit3, Me.RepositoryItemLookUpEdit1, Me.repForRangesCopyGrid, Me.RepositoryItemGridLookUpEdit4, Me.repForBOMSearchResults, Me.repForRangesFilterType, Me.repForProgBarBulkItemCopy, Me.repForBulkCopyReplaceProdType, Me.repForBulkCopyReplaceMatType, Me.repForGridSelectCSVBulkCopy, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemPopupContainerEdit2, Me.repForBulkCSVEdit, Me.repForColoursCopyGrid, Me.RepositoryItemGridLookUpEdit5, Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemGridLookUpEdit6, Me.RepositoryItemPopupContainerEdit3, Me.RepositoryItemPopupContainerEdit4, Me.repForColoursCopyPopup, Me.repForRBCBRangeCatalogue})
        Me.rbPgDetails.SelectedPage = Me.rbBOM
        Me.rbPgDetails.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.rbPgDetails.ShowToolbarCustomizeItem = False
        Me.rbPgDetails.Size = New System.Drawing.Size(873, 115)
        Me.rbPgDetails.Toolbar.ShowCustomizeItem = False
        Me.rbPgDetails.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'rbLevItemTypeSearch
        '
        Me.rbLevItemTypeSearch.Caption = "Stock Type Of Below Item"
        Me.rbLevItemTypeSearch.CategoryGuid = New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")
        Me.rbLevItemTypeSearch.Edit = Me.repBOMStockType
        Me.rbLevItemTypeSearch.Id = 3
        Me.rbLevItemTypeSearch.Name = "rbLevItemTypeSearch"
        Me.rbLevItemTypeSearch.Width = 225
        '
        'repBOMStockType
        '
        Me.repBOMStockType.AutoHeight = False
        Me.repBOMStockType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repBOMStockType.Name = "repBOMStockType"
        '
        'rbStockSearch
        '
        Me.rbStockSearch.Caption = "Stock Item To Search BOM Of"
        Me.rbStockSearch.CategoryGuid = New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")
        Me.rbStockSearch.Edit = Me.repForBOMSearch
        Me.rbStockSearch.Id = 9
        Me.rbStockSearch.Name = "rbStockSearch"
        Me.rbStockSearch.Width = 210
        '
        'repForBOMSearch
        '
        Me.repForBOMSearch.AutoHeight = False
        Me.repForBOMSearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repForBOMSearch.Name = "repForBOMSearch"
        '
        'rbBOMCompSearch
        '
        Me.rbBOMCompSearch.Caption = "BOM Component Search To Replace"
        Me.rbBOMCompSearch.CategoryGuid = New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")
        Me.rbBOMCompSearch.Edit = Me.repForBOMCompSearch
        Me.rbBOMCompSearch.Id = 10
        Me.rbBOMCompSearch.Name = "rbBOMCompSearch"
        Me.rbBOMCompSearch.Width = 180
        '
        'repForBOMCompSearch
        '
        Me.repForBOMCompSearch.AutoHeight = False
        Me.repForBOMCompSearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repForBOMCompSearch.Name = "repForBOMCompSearch"
        '
        'rbRepBOMComp
        '
        Me.rbRepBOMComp.Caption = "Replace BOM Component With"
        Me.rbRepBOMComp.CategoryGuid = New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")
        Me.rbRepBOMComp.Edit = Me.repForRepComp
        Me.rbRepBOMComp.Id = 11
        Me.rbRepBOMComp.Name = "rbRepBOMComp"
        Me.rbRepBOMComp.Width = 150
        '
        'repForRepComp
        '
        Me.repForRepComp.AutoHeight = False
        Me.repForRepComp.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repForRepComp.Name = "repForRepComp"
        '
        'brBOMReplace
        '
        Me.brBOMReplace.Caption = "Replace Part In BOM"
        Me.brBOMReplace.CategoryGuid = New System.Guid("6a99f67b-05f1-4c2c-b1af-fbc242a829db")
        Me.brBOMReplace.Glyph = My.Resources.Resources.windows_search_48
        Me.brBOMReplace.Id = 13
        Me.brBOMReplace.LargeGlyph = My.Resources.Resources.window_search_48
        Me.brBOMReplace.Name = "brBOMReplace"
        '
        'rbTxtNewItem
        '
        Me.rbTxtNewItem.Caption = "Stock Code"
        Me.rbTxtNewItem.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbTxtNewItem.Edit = Me.repDetTxtStock
        Me.rbTxtNewItem.Id = 17
        Me.rbTxtNewItem.Name = "rbTxtNewItem"
        Me.rbTxtNewItem.Width = 150
        '
        'repDetTxtStock
        '
        Me.repDetTxtStock.AutoHeight = False
        Me.repDetTxtStock.MaxLength = 25
        Me.repDetTxtStock.Name = "repDetTxtStock"
        '
        'rbBtnNewItem
        '
        Me.rbBtnNewItem.Caption = "Add New Stock"
        Me.rbBtnNewItem.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbBtnNewItem.Glyph = My.Resources.Resources.window_add_48
        Me.rbBtnNewItem.Id = 18
        Me.rbBtnNewItem.LargeGlyph = My.Resources.Resources.window_add_48
        Me.rbBtnNewItem.Name = "rbBtnNewItem"
        '
        'rbBtnImportCode
        '
        Me.rbBtnImportCode.Caption = "Import Item From Draw Power"
        Me.rbBtnImportCode.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbBtnImportCode.Glyph = My.Resources.Resources.window_level_48
        Me.rbBtnImportCode.Id = 19
        Me.rbBtnImportCode.LargeGlyph = My.Resources.Resources.window_level_48
        Me.rbBtnImportCode.Name = "rbBtnImportCode"
        '
        'rbBtnCopyCode
        '
        Me.rbBtnCopyCode.Caption = "Copy Current Product to New Code"
        Me.rbBtnCopyCode.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbBtnCopyCode.Glyph = My.Resources.Resources.windows_48
        Me.rbBtnCopyCode.Id = 20
        Me.rbBtnCopyCode.LargeGlyph = My.Resources.Resources.windows_48
        Me.rbBtnCopyCode.Name = "rbBtnCopyCode"
        '
        'rbBtnUniqueCode
        '
        Me.rbBtnUniqueCode.Caption = "Get New Unique Code"
        Me.rbBtnUniqueCode.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbBtnUniqueCode.Glyph = My.Resources.Resources.windows_write_481
        Me.rbBtnUniqueCode.Id = 21
        Me.rbBtnUniqueCode.LargeGlyph = My.Resources.Resources.windows_write_481
        Me.rbBtnUniqueCode.Name = "rbBtnUniqueCode"
        '
        'rbTxtCopyTo
        '
        Me.rbTxtCopyTo.Caption = "Copy Current Item to Code"
        Me.rbTxtCopyTo.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbTxtCopyTo.Edit = Me.RepositoryItemTextEdit4
        Me.rbTxtCopyTo.Id = 25
        Me.rbTxtCopyTo.Name = "rbTxtCopyTo"
        Me.rbTxtCopyTo.Width = 150
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Id = 40
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Id = 41
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rbTxtNewDesc
        '
        Me.rbTxtNewDesc.Caption = "Description (Optional)"
        Me.rbTxtNewDesc.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbTxtNewDesc.Edit = Me.RepositoryItemTextEdit1
        Me.rbTxtNewDesc.Id = 42
        Me.rbTxtNewDesc.Name = "rbTxtNewDesc"
        Me.rbTxtNewDesc.Width = 175
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'brBtnMenuNew
        '
        Me.brBtnMenuNew.Caption = "New Item"
        Me.brBtnMenuNew.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.brBtnMenuNew.Glyph = My.Resources.Resources.window_add_48
        Me.brBtnMenuNew.Id = 43
        Me.brBtnMenuNew.LargeGlyph = My.Resources.Resources.window_add_48
        Me.brBtnMenuNew.Name = "brBtnMenuNew"
        '
        'brBtnMenuCopy
        '
        Me.brBtnMenuCopy.Caption = "Copy Item"
        Me.brBtnMenuCopy.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.brBtnMenuCopy.Glyph = My.Resources.Resources.windows_48
        Me.brBtnMenuCopy.Id = 44
        Me.brBtnMenuCopy.LargeGlyph = My.Resources.Resources.windows_48
        Me.brBtnMenuCopy.Name = "brBtnMenuCopy"
        '
        'brBtnMenuImport
        '
        Me.brBtnMenuImport.Caption = "Import Item"
        Me.brBtnMenuImport.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.brBtnMenuImport.Glyph = My.Resources.Resources.window_level_48
        Me.brBtnMenuImport.Id = 45
        Me.brBtnMenuImport.LargeGlyph = My.Resources.Resources.window_level_48
        Me.brBtnMenuImport.Name = "brBtnMenuImport"
        '
        'rbTxtDPower
        '
        Me.rbTxtDPower.Caption = "Import From Draw Power"
        Me.rbTxtDPower.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbTxtDPower.Edit = Me.RepositoryItemTextEdit2
        Me.rbTxtDPower.Id = 46
        Me.rbTxtDPower.Name = "rbTxtDPower"
        Me.rbTxtDPower.Width = 150
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.BarStaticItem3.Id = 47
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarEditItem2
        '
        Me.BarEditItem2.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.BarEditItem2.Edit = Me.repForPercOrMoney
        Me.BarEditItem2.EditValue = "Money"
        Me.BarEditItem2.Id = 51
        Me.BarEditItem2.Name = "BarEditItem2"
        Me.BarEditItem2.Width = 80
        '
        'repForPercOrMoney
        '
        Me.repForPercOrMoney.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.repForPercOrMoney.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.repForPercOrMoney.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.repForPercOrMoney.Appearance.Options.UseBackColor = True
        Me.repForPercOrMoney.Appearance.Options.UseBorderColor = True
        Me.repForPercOrMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.repForPercOrMoney.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Perc", "%"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Money", "£")})
        Me.repForPercOrMoney.Name = "repForPercOrMoney"
        '
        'brPriceChange
        '
        Me.brPriceChange.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.brPriceChange.Edit = Me.RepositoryItemSpinEdit1
        Me.brPriceChange.EditValue = "0.00"
        Me.brPriceChange.Id = 52
        Me.brPriceChange.Name = "brPriceChange"
        Me.brPriceChange.Width = 80
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'rbBtnCopyRouting
        '
        Me.rbBtnCopyRouting.Caption = "Copy From Product"
        Me.rbBtnCopyRouting.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbBtnCopyRouting.Id = 53
        Me.rbBtnCopyRouting.Name = "rbBtnCopyRouting"
        '
        'brTxtRouting
        '
        Me.brTxtRouting.Caption = "Product To Copy"
        Me.brTxtRouting.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.brTxtRouting.Edit = Me.RepositoryItemTextEdit3
        Me.brTxtRouting.Id = 54
        Me.brTxtRouting.Name = "brTxtRouting"
        Me.brTxtRouting.Width = 150
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'brSelRanges
        '
        Me.brSelRanges.Caption = "Please Tick Ranges"
        Me.brSelRanges.CategoryGuid = New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")
        Me.brSelRanges.Edit = Me.repForRangesCopyGrid
        Me.brSelRanges.EditValue = " "
        Me.brSelRanges.Id = 56
        Me.brSelRanges.Name = "brSelRanges"
        Me.brSelRanges.Width = 250
        '
        'repForRangesCopyGrid
        '
        Me.repForRangesCopyGrid.AutoHeight = False
        Me.repForRangesCopyGrid.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForRangesCopyGrid.CloseOnLostFocus = False
        Me.repForRangesCopyGrid.CloseOnOuterMouseClick = False
        Me.repForRangesCopyGrid.Name = "repForRangesCopyGrid"
        Me.repForRangesCopyGrid.PopupControl = Me.RangesPopUP
        '
        'brBtnSelectRanges
        '
        Me.brBtnSelectRanges.Caption = "Select Ranges"
        Me.brBtnSelectRanges.CategoryGuid = New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")
        Me.brBtnSelectRanges.Glyph = My.Resources.Resources.window_zoom_48
        Me.brBtnSelectRanges.Id = 57
        Me.brBtnSelectRanges.LargeGlyph = My.Resources.Resources.window_zoom_48
        Me.brBtnSelectRanges.Name = "brBtnSelectRanges"
        '
        'brBtnListByPerc
        '
        Me.brBtnListByPerc.Caption = "Change List By 0.00%"
        Me.brBtnListByPerc.CategoryGuid = New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")
        Me.brBtnListByPerc.Glyph = My.Resources.Resources.windows_write_481
        Me.brBtnListByPerc.Id = 58
        Me.brBtnListByPerc.LargeGlyph = My.Resources.Resources.windows_write_481
        Me.brBtnListByPerc.Name = "brBtnListByPerc"

    End Sub

End Class
