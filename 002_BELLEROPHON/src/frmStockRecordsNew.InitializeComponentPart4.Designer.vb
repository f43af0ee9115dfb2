Partial Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecordsNew))
        '
        'rbTextBulkCopy
        '
        Me.rbTextBulkCopy.Name = "rbTextBulkCopy"
        Me.rbTextBulkCopy.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rbPopUpEditCSVBulkCopy
        '
        Me.rbPopUpEditCSVBulkCopy.Caption = "CSV File Contents"
        Me.rbPopUpEditCSVBulkCopy.CategoryGuid = New System.Guid("33d0bb35-ab0b-4eb8-bf52-b0e04220e341")
        Me.rbPopUpEditCSVBulkCopy.Edit = Me.repForBulkCSVEdit
        Me.rbPopUpEditCSVBulkCopy.Id = 174
        Me.rbPopUpEditCSVBulkCopy.Name = "rbPopUpEditCSVBulkCopy"
        Me.rbPopUpEditCSVBulkCopy.Width = 150
        '
        'repForBulkCSVEdit
        '
        Me.repForBulkCSVEdit.AutoHeight = False
        Me.repForBulkCSVEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForBulkCSVEdit.Name = "repForBulkCSVEdit"
        Me.repForBulkCSVEdit.PopupControl = Me.bulkCopyPopup
        '
        'btBtnColourCopyTools1
        '
        Me.btBtnColourCopyTools1.Caption = "Standard Tools"
        Me.btBtnColourCopyTools1.CategoryGuid = New System.Guid("00a0edf4-137b-4457-ac14-e0196bbaa4ab")
        Me.btBtnColourCopyTools1.Glyph = My.Resources.Resources.windows_48
        Me.btBtnColourCopyTools1.Id = 175
        Me.btBtnColourCopyTools1.LargeGlyph = My.Resources.Resources.windows_48
        Me.btBtnColourCopyTools1.Name = "btBtnColourCopyTools1"
        '
        'btBtnColourCopyTools2
        '
        Me.btBtnColourCopyTools2.Caption = "Colour Copy Tools"
        Me.btBtnColourCopyTools2.CategoryGuid = New System.Guid("00a0edf4-137b-4457-ac14-e0196bbaa4ab")
        Me.btBtnColourCopyTools2.Glyph = My.Resources.Resources.window_level_48
        Me.btBtnColourCopyTools2.Id = 176
        Me.btBtnColourCopyTools2.LargeGlyph = My.Resources.Resources.window_level_48
        Me.btBtnColourCopyTools2.Name = "btBtnColourCopyTools2"
        '
        'grdCopyColours
        '
        Me.grdCopyColours.Caption = "Please Tick Colours"
        Me.grdCopyColours.CategoryGuid = New System.Guid("00a0edf4-137b-4457-ac14-e0196bbaa4ab")
        Me.grdCopyColours.Edit = Me.repForColoursCopyPopup
        Me.grdCopyColours.EditValue = ""
        Me.grdCopyColours.Id = 184
        Me.grdCopyColours.Name = "grdCopyColours"
        Me.grdCopyColours.Width = 200
        '
        'repForColoursCopyPopup
        '
        Me.repForColoursCopyPopup.AutoHeight = False
        Me.repForColoursCopyPopup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForColoursCopyPopup.CloseOnLostFocus = False
        Me.repForColoursCopyPopup.CloseOnOuterMouseClick = False
        Me.repForColoursCopyPopup.Name = "repForColoursCopyPopup"
        Me.repForColoursCopyPopup.PopupControl = Me.PopupColours
        '
        'rbCBRangeCatalogue
        '
        Me.rbCBRangeCatalogue.Caption = "Range Catalogues"
        Me.rbCBRangeCatalogue.CategoryGuid = New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")
        Me.rbCBRangeCatalogue.Edit = Me.repForRBCBRangeCatalogue
        Me.rbCBRangeCatalogue.Id = 185
        Me.rbCBRangeCatalogue.Name = "rbCBRangeCatalogue"
        Me.rbCBRangeCatalogue.Width = 250
        '
        'repForRBCBRangeCatalogue
        '
        Me.repForRBCBRangeCatalogue.AutoHeight = False
        Me.repForRBCBRangeCatalogue.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForRBCBRangeCatalogue.Name = "repForRBCBRangeCatalogue"
        Me.repForRBCBRangeCatalogue.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'rbDetails
        '
        Me.rbDetails.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGrpDetailsMenu, Me.rbGrpNewItem, Me.rbGrpCopyItem, Me.rbGrpCopyItemPricing, Me.rbGrpImportItem, Me.rbGrpCopyItemByFile})
        Me.rbDetails.Name = "rbDetails"
        Me.rbDetails.Text = "Details"
        '
        'rbGrpDetailsMenu
        '
        Me.rbGrpDetailsMenu.ItemLinks.Add(Me.brBtnMenuNew)
        Me.rbGrpDetailsMenu.ItemLinks.Add(Me.brBtnMenuCopy)
        Me.rbGrpDetailsMenu.ItemLinks.Add(Me.brBtnMenuImport)
        Me.rbGrpDetailsMenu.Name = "rbGrpDetailsMenu"
        Me.rbGrpDetailsMenu.Text = "Menu"
        '
        'rbGrpNewItem
        '
        Me.rbGrpNewItem.ItemLinks.Add(Me.rbTxtNewItem)
        Me.rbGrpNewItem.ItemLinks.Add(Me.rbBtnNewItem)
        Me.rbGrpNewItem.ItemLinks.Add(Me.rbBtnUniqueCode)
        Me.rbGrpNewItem.ItemLinks.Add(Me.BarStaticItem6)
        Me.rbGrpNewItem.ItemLinks.Add(Me.BarStaticItem7)
        Me.rbGrpNewItem.ItemLinks.Add(Me.brBtnNewItemCancel)
        Me.rbGrpNewItem.Name = "rbGrpNewItem"
        Me.rbGrpNewItem.Text = "New Item"
        Me.rbGrpNewItem.Visible = False
        '
        'rbGrpCopyItem
        '
        Me.rbGrpCopyItem.ItemLinks.Add(Me.rbTxtCopyTo)
        Me.rbGrpCopyItem.ItemLinks.Add(Me.rbTxtNewDesc)
        Me.rbGrpCopyItem.ItemLinks.Add(Me.rbBtnCopyCode)
        Me.rbGrpCopyItem.ItemLinks.Add(Me.BarStaticItem3)
        Me.rbGrpCopyItem.Name = "rbGrpCopyItem"
        Me.rbGrpCopyItem.Text = "Copy Item"
        Me.rbGrpCopyItem.Visible = False
        '
        'rbGrpCopyItemPricing
        '
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.rgDetailPricing)
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.chRouteRoundPrice)
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.BarStaticItem8)
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.brPriceChange)
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.BarEditItem2)
        Me.rbGrpCopyItemPricing.ItemLinks.Add(Me.BarStaticItem9)
        Me.rbGrpCopyItemPricing.Name = "rbGrpCopyItemPricing"
        Me.rbGrpCopyItemPricing.Text = "Copy Item Pricing"
        Me.rbGrpCopyItemPricing.Visible = False
        '
        'rbGrpImportItem
        '
        Me.rbGrpImportItem.ItemLinks.Add(Me.rbTxtDPower)
        Me.rbGrpImportItem.ItemLinks.Add(Me.rbBtnImportCode)
        Me.rbGrpImportItem.Name = "rbGrpImportItem"
        Me.rbGrpImportItem.Text = "Import Item"
        Me.rbGrpImportItem.Visible = False
        '
        'rbGrpCopyItemByFile
        '
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbBtnChooseBulkCopyFile)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbTextBulkCopy)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbPopUpEditCSVBulkCopy)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbBtnStartBulkCopy)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbBtnCopyBulkCopyResults)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbChkRepProdBulkCopy)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.rbChRepMatBulCopy)
        Me.rbGrpCopyItemByFile.ItemLinks.Add(Me.brProgBarBulkItemCopy)
        Me.rbGrpCopyItemByFile.Name = "rbGrpCopyItemByFile"
        Me.rbGrpCopyItemByFile.Text = "Bulk Copy Item"
        Me.rbGrpCopyItemByFile.Visible = False
        '
        'rbStructure
        '
        Me.rbStructure.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGrpStructureCopy, Me.rbGrpStructureItemSettings})
        Me.rbStructure.Name = "rbStructure"
        Me.rbStructure.Text = "Structure"
        '
        'rbGrpStructureCopy
        '
        Me.rbGrpStructureCopy.ItemLinks.Add(Me.brTxtStrucCopyProd)
        Me.rbGrpStructureCopy.ItemLinks.Add(Me.brBtnStrucCopy)
        Me.rbGrpStructureCopy.Name = "rbGrpStructureCopy"
        Me.rbGrpStructureCopy.Text = "Copy Structure"
        '
        'rbGrpStructureItemSettings
        '
        Me.rbGrpStructureItemSettings.ItemLinks.Add(Me.btStrucChkTexture)
        Me.rbGrpStructureItemSettings.ItemLinks.Add(Me.btStrucChkPartLabels)
        Me.rbGrpStructureItemSettings.ItemLinks.Add(Me.btStrucChkSideLabels)
        Me.rbGrpStructureItemSettings.ItemLinks.Add(Me.BarStaticItem10)
        Me.rbGrpStructureItemSettings.ItemLinks.Add(Me.BarStaticItem11)
        Me.rbGrpStructureItemSettings.Name = "rbGrpStructureItemSettings"
        Me.rbGrpStructureItemSettings.Text = "Item Display Settings"
        '
        'rbRouting
        '
        Me.rbRouting.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGrpRoutingCopy})
        Me.rbRouting.Name = "rbRouting"
        Me.rbRouting.Text = "Routing"
        '
        'rbGrpRoutingCopy
        '
        Me.rbGrpRoutingCopy.ItemLinks.Add(Me.btTxtRoutCopyProd)
        Me.rbGrpRoutingCopy.ItemLinks.Add(Me.btBtnRoutCopy)
        Me.rbGrpRoutingCopy.Name = "rbGrpRoutingCopy"
        Me.rbGrpRoutingCopy.Text = "Copy Routing"
        '
        'rbColours
        '
        Me.rbColours.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGrpColours1, Me.rbGrpColoursCopy, Me.rbGrpColours6, Me.rbGrpColours2, Me.rbGrpColours3, Me.rbGrpColours4, Me.rbGrpColours5})
        Me.rbColours.Name = "rbColours"
        Me.rbColours.Text = "Colours"
        '
        'rbGrpColours1
        '
        Me.rbGrpColours1.ItemLinks.Add(Me.btBtnColourCopyTools1)
        Me.rbGrpColours1.ItemLinks.Add(Me.btBtnColourCopyTools2)
        Me.rbGrpColours1.Name = "rbGrpColours1"
        Me.rbGrpColours1.Text = "Copy Colour Tools"
        '
        'rbGrpColoursCopy
        '
        Me.rbGrpColoursCopy.ItemLinks.Add(Me.btTxtColCopyProd)
        Me.rbGrpColoursCopy.ItemLinks.Add(Me.btBtnColCopy)
        Me.rbGrpColoursCopy.Name = "rbGrpColoursCopy"
        Me.rbGrpColoursCopy.Text = "Standard Tools"
        Me.rbGrpColoursCopy.Visible = False
        '
        'rbGrpColours6
        '
        Me.rbGrpColours6.ItemLinks.Add(Me.grdCopyColours)
        Me.rbGrpColours6.Name = "rbGrpColours6"
        Me.rbGrpColours6.Text = "Selected Colours"
        Me.rbGrpColours6.Visible = False
        '
        'rbGrpColours2
        '
        Me.rbGrpColours2.ItemLinks.Add(Me.brRangeBtnFilterBy)
        Me.rbGrpColours2.ItemLinks.Add(Me.brRangeBtnByFile)
        Me.rbGrpColours2.Name = "rbGrpColours2"
        Me.rbGrpColours2.Text = "Filter By"
        Me.rbGrpColours2.Visible = False
        '
        'rbGrpColours3
        '
        Me.rbGrpColours3.ItemLinks.Add(Me.rdGroupForRanges)
        Me.rbGrpColours3.ItemLinks.Add(Me.cmbRangesProdType1)
        Me.rbGrpColours3.ItemLinks.Add(Me.cmbRangesProdType2)
        Me.rbGrpColours3.ItemLinks.Add(Me.rdGroupForRangesType)
        Me.rbGrpColours3.ItemLinks.Add(Me.rbRangeProdCode)
        Me.rbGrpColours3.ItemLinks.Add(Me.brRangeBtnTestFilter)
        Me.rbGrpColours3.Name = "rbGrpColours3"
        Me.rbGrpColours3.Text = "By Filter Options"
        Me.rbGrpColours3.Visible = False
        '
        'rbGrpColours4
        '
        Me.rbGrpColours4.ItemLinks.Add(Me.btnRangesChooseFile)
        Me.rbGrpColours4.ItemLinks.Add(Me.btnRangeCopyResults)
        Me.rbGrpColours4.ItemLinks.Add(Me.brRangesCopyFileGrid)
        Me.rbGrpColours4.Name = "rbGrpColours4"
        Me.rbGrpColours4.Text = "By File"
        Me.rbGrpColours4.Visible = False
        '
        'rbGrpColours5
        '
        Me.rbGrpColours5.ItemLinks.Add(Me.brRangeBtnRemove)
        Me.rbGrpColours5.ItemLinks.Add(Me.brRangeBtnCopy)
        Me.rbGrpColours5.ItemLinks.Add(Me.pbRangeCopy)
        Me.rbGrpColours5.Name = "rbGrpColours5"
        Me.rbGrpColours5.Visible = False
        '
        'rbRanges
        '
        Me.rbRanges.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGroupRangesMenu, Me.rbGrpRanges, Me.rbGrpRanges2, Me.rbGrpRanges3, Me.rbGrpRanges7, Me.rbGrpRanges4, Me.rbGrpRanges5, Me.rbGrpRanges6})
        Me.rbRanges.Name = "rbRanges"
        Me.rbRanges.Text = "Ranges"
        '
        'rbGroupRangesMenu
        '
        Me.rbGroupRangesMenu.ItemLinks.Add(Me.brRangeMenuPricingBtn)
        Me.rbGroupRangesMenu.ItemLinks.Add(Me.brRangeMenuCopyBtn)
        Me.rbGroupRangesMenu.Name = "rbGroupRangesMenu"
        Me.rbGroupRangesMenu.Text = "Ranges Tools"
        '
        'rbGrpRanges
        '
        Me.rbGrpRanges.ItemLinks.Add(Me.brBtnListByPerc)
        Me.rbGrpRanges.ItemLinks.Add(Me.rbCBRangeCatalogue)
        Me.rbGrpRanges.ItemLinks.Add(Me.brSelRanges)
        Me.rbGrpRanges.ItemLinks.Add(Me.brBtnChangeAllProd)
        Me.rbGrpRanges.Name = "rbGrpRanges"
        Me.rbGrpRanges.Text = "Ranges Tools"
        Me.rbGrpRanges.Visible = False
        '
        'rbGrpRanges2
        '
        Me.rbGrpRanges2.ItemLinks.Add(Me.brRGCosting)
        Me.rbGrpRanges2.ItemLinks.Add(Me.chRouteRoundPrice)
        Me.rbGrpRanges2.ItemLinks.Add(Me.BarStaticItem5)
        Me.rbGrpRanges2.ItemLinks.Add(Me.brRangesPriceChange2)
        Me.rbGrpRanges2.ItemLinks.Add(Me.brRRdGrp)
        Me.rbGrpRanges2.ItemLinks.Add(Me.BarStaticItem5)
        Me.rbGrpRanges2.Name = "rbGrpRanges2"
        Me.rbGrpRanges2.Text = "Change List Price"
        Me.rbGrpRanges2.Visible = False
        '
        'rbGrpRanges3
        '
        Me.rbGrpRanges3.ItemLinks.Add(Me.btnSelectCopyRanges)
        Me.rbGrpRanges3.ItemLinks.Add(Me.grdCopyRanges)
        Me.rbGrpRanges3.Name = "rbGrpRanges3"
        Me.rbGrpRanges3.Text = "Range Copy Tools"
        Me.rbGrpRanges3.Visible = False
        '
        'rbGrpRanges7
        '
        Me.rbGrpRanges7.ItemLinks.Add(Me.brRangeBtnFilterBy)
        Me.rbGrpRanges7.ItemLinks.Add(Me.brRangeBtnByFile)
        Me.rbGrpRanges7.Name = "rbGrpRanges7"
        Me.rbGrpRanges7.Text = "Filter By"
        Me.rbGrpRanges7.Visible = False
        '
        'rbGrpRanges4
        '
        Me.rbGrpRanges4.ItemLinks.Add(Me.rdGroupForRanges)
        Me.rbGrpRanges4.ItemLinks.Add(Me.cmbRangesProdType1)
        Me.rbGrpRanges4.ItemLinks.Add(Me.cmbRangesProdType2)
        Me.rbGrpRanges4.ItemLinks.Add(Me.rdGroupForRangesType)
        Me.rbGrpRanges4.ItemLinks.Add(Me.rbRangeProdCode)
        Me.rbGrpRanges4.ItemLinks.Add(Me.brRangeBtnTestFilter)
        Me.rbGrpRanges4.Name = "rbGrpRanges4"
        Me.rbGrpRanges4.Text = "By Filter Options"
        Me.rbGrpRanges4.Visible = False
        '
        'rbGrpRanges5
        '
        Me.rbGrpRanges5.ItemLinks.Add(Me.btnRangesChooseFile)
        Me.rbGrpRanges5.ItemLinks.Add(Me.btnRangeCopyResults)
        Me.rbGrpRanges5.ItemLinks.Add(Me.brRangesCopyFileGrid)
        Me.rbGrpRanges5.Name = "rbGrpRanges5"
        Me.rbGrpRanges5.Text = "By File"
        Me.rbGrpRanges5.Visible = False
        '
        'rbGrpRanges6
        '
        Me.rbGrpRanges6.ItemLinks.Add(Me.brRangeBtnRemove)
        Me.rbGrpRanges6.ItemLinks.Add(Me.brRangeBtnCopy)
        Me.rbGrpRanges6.ItemLinks.Add(Me.pbRangeCopy)
        Me.rbGrpRanges6.Name = "rbGrpRanges6"
        Me.rbGrpRanges6.Visible = False
        '
        'rbBOM
        '
        Me.rbBOM.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rbGrpBOMMenu, Me.rbGroupBOM2, Me.rbGroupBOM, Me.rbGroupBOMSearchRes})
        Me.rbBOM.Name = "rbBOM"
        Me.rbBOM.Text = "BOM"
        '
        'rbGrpBOMMenu
        '
        Me.rbGrpBOMMenu.ItemLinks.Add(Me.brBOMMenuSearch)
        Me.rbGrpBOMMenu.ItemLinks.Add(Me.brBOMMenuReplace)
        Me.rbGrpBOMMenu.Name = "rbGrpBOMMenu"
        Me.rbGrpBOMMenu.Text = "Menu"
        '
        'rbGroupBOM2
        '
        Me.rbGroupBOM2.ItemLinks.Add(Me.brBOMBtn1)
        Me.rbGroupBOM2.ItemLinks.Add(Me.rbBOMCompSearch2)
        Me.rbGroupBOM2.ItemLinks.Add(Me.brBOMStockType)
        Me.rbGroupBOM2.ItemLinks.Add(Me.brBOMX)
        Me.rbGroupBOM2.ItemLinks.Add(Me.brBOMY)
        Me.rbGroupBOM2.ItemLinks.Add(Me.brBOMMatType)
        Me.rbGroupBOM2.ItemLinks.Add(Me.brSearchBtnBOMTools)
        Me.rbGroupBOM2.ItemLinks.Add(Me.BarStaticItem1)
        Me.rbGroupBOM2.ItemLinks.Add(Me.BarStaticItem2)
        Me.rbGroupBOM2.Name = "rbGroupBOM2"
        Me.rbGroupBOM2.Text = "BOM Tools"
        Me.rbGroupBOM2.Visible = False
        '
        'rbGroupBOM
        '
        Me.rbGroupBOM.ItemLinks.Add(Me.rbLevItemTypeSearch)
        Me.rbGroupBOM.ItemLinks.Add(Me.rbStockSearch)
        Me.rbGroupBOM.ItemLinks.Add(Me.rbBOMCompSearch)
        Me.rbGroupBOM.ItemLinks.Add(Me.rbRepBOMComp)
        Me.rbGroupBOM.ItemLinks.Add(Me.BarStaticItem4)
        Me.rbGroupBOM.ItemLinks.Add(Me.brBOMReplace)
        Me.rbGroupBOM.Name = "rbGroupBOM"
        Me.rbGroupBOM.Text = "Replace BOM Item"
        Me.rbGroupBOM.Visible = False
        '
        'rbGroupBOMSearchRes
        '
        Me.rbGroupBOMSearchRes.ItemLinks.Add(Me.brBOMSearchResInfo)
        Me.rbGroupBOMSearchRes.ItemLinks.Add(Me.brBOMResults)
        Me.rbGroupBOMSearchRes.Name = "rbGroupBOMSearchRes"
        Me.rbGroupBOMSearchRes.Text = "Search Results"
        Me.rbGroupBOMSearchRes.Visible = False
        '
        'rbLevels
        '
        Me.rbLevels.Name = "rbLevels"
        Me.rbLevels.Text = "Levels"
        '
        'rbCosting
        '
        Me.rbCosting.Name = "rbCosting"
        Me.rbCosting.Text = "Costing"
        '
        'rbOrders
        '
        Me.rbOrders.Name = "rbOrders"
        Me.rbOrders.Text = "Order History"
        '
        'rbDocuments
        '
        Me.rbDocuments.Name = "rbDocuments"
        Me.rbDocuments.Text = "Documents"
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.Tag = ""
        Me.RepositoryItemGridLookUpEdit1.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.MultiSelect = True
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'repForRadioGroupCosting
        '
        Me.repForRadioGroupCosting.Name = "repForRadioGroupCosting"
        '
        'repGridBomResults
        '
        Me.repGridBomResults.AutoHeight = False
        Me.repGridBomResults.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repGridBomResults.Name = "repGridBomResults"
        Me.repGridBomResults.PopupFormMinSize = New System.Drawing.Size(500, 500)
        Me.repGridBomResults.View = Me.RepositoryItemGridLookUpEdit2View
        '
        'RepositoryItemGridLookUpEdit2View
        '
        Me.RepositoryItemGridLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit2View.Name = "RepositoryItemGridLookUpEdit2View"
        Me.RepositoryItemGridLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'repForRouteLiftPrice
        '
        Me.repForRouteLiftPrice.AutoHeight = False
        Me.repForRouteLiftPrice.Name = "repForRouteLiftPrice"
        '
        'repForRouteDropPrice
        '
        Me.repForRouteDropPrice.AutoHeight = False
        Me.repForRouteDropPrice.Name = "repForRouteDropPrice"
        '
        'RepositoryItemSpinEdit3
        '
        Me.RepositoryItemSpinEdit3.AutoHeight = False
        Me.RepositoryItemSpinEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.RepositoryItemSpinEdit3.Name = "RepositoryItemSpinEdit3"
        '
        'repCosting
        '
        Me.repCosting.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Drop Price", "Drop Price"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Lift Price", "Lift Price")})
        Me.repCosting.Name = "repCosting"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        '
        'repForRangesTypeOrMaterial
        '
        Me.repForRangesTypeOrMaterial.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.repForRangesTypeOrMaterial.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.repForRangesTypeOrMaterial.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.repForRangesTypeOrMaterial.Appearance.Options.UseBackColor = True
        Me.repForRangesTypeOrMaterial.Appearance.Options.UseBorderColor = True
        Me.repForRangesTypeOrMaterial.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.repForRangesTypeOrMaterial.Name = "repForRangesTypeOrMaterial"
        '
        'RepositoryItemGridLookUpEdit3
        '
        Me.RepositoryItemGridLookUpEdit3.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit3.Name = "RepositoryItemGridLookUpEdit3"
        Me.RepositoryItemGridLookUpEdit3.View = Me.GridView3
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemGridLookUpEdit4
        '
        Me.RepositoryItemGridLookUpEdit4.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit4.Name = "RepositoryItemGridLookUpEdit4"
        Me.RepositoryItemGridLookUpEdit4.View = Me.RepositoryItemGridLookUpEdit4View
        '
        'RepositoryItemGridLookUpEdit4View
        '
        Me.RepositoryItemGridLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit4View.Name = "RepositoryItemGridLookUpEdit4View"
        Me.RepositoryItemGridLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit4View.OptionsView.ShowGroupPanel = False
        '
        'repForGridSelectCSVBulkCopy
        '
        Me.repForGridSelectCSVBulkCopy.AutoHeight = False
        Me.repForGridSelectCSVBulkCopy.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForGridSelectCSVBulkCopy.Name = "repForGridSelectCSVBulkCopy"
        Me.repForGridSelectCSVBulkCopy.NullText = ""
        Me.repForGridSelectCSVBulkCopy.Tag = ""
        Me.repForGridSelectCSVBulkCopy.View = Me.RepositoryItemGridLookUpEdit5View
        '
        'RepositoryItemGridLookUpEdit5View
        '
        Me.RepositoryItemGridLookUpEdit5View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit5View.Name = "RepositoryItemGridLookUpEdit5View"
        Me.RepositoryItemGridLookUpEdit5View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit5View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        '
        'repForColoursCopyGrid
        '
        Me.repForColoursCopyGrid.AutoHeight = False
        Me.repForColoursCopyGrid.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repForColoursCopyGrid.Name = "repForColoursCopyGrid"
        '
        'RepositoryItemGridLookUpEdit5
        '
        Me.RepositoryItemGridLookUpEdit5.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit5.Name = "RepositoryItemGridLookUpEdit5"
        Me.RepositoryItemGridLookUpEdit5.View = Me.GridView1
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'RepositoryItemGridLookUpEdit6
        '
        Me.RepositoryItemGridLookUpEdit6.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit6.Name = "RepositoryItemGridLookUpEdit6"
        Me.RepositoryItemGridLookUpEdit6.View = Me.RepositoryItemGridLookUpEdit6View
        '
        'RepositoryItemGridLookUpEdit6View
        '
        Me.RepositoryItemGridLookUpEdit6View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit6View.Name = "RepositoryItemGridLookUpEdit6View"
        Me.RepositoryItemGridLookUpEdit6View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit6View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemPopupContainerEdit3
        '
        Me.RepositoryItemPopupContainerEdit3.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit3.Name = "RepositoryItemPopupContainerEdit3"
        '
        'RepositoryItemPopupContainerEdit4
        '
        Me.RepositoryItemPopupContainerEdit4.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit4.Name = "RepositoryItemPopupContainerEdit4"
        '
        'txtRecInfo
        '
        Me.txtRecInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtRecInfo.Location = New System.Drawing.Point(2, 2)
        Me.txtRecInfo.Name = "txtRecInfo"
        Me.txtRecInfo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtRecInfo.Properties.ReadOnly = True
        Me.txtRecInfo.Size = New System.Drawing.Size(348, 18)
        Me.txtRecInfo.TabIndex = 16
        '
        'pnlRecInfo
        '
        Me.pnlRecInfo.Controls.Add(Me.chMinimize)
        Me.pnlRecInfo.Controls.Add(Me.chAutoSave)
        Me.pnlRecInfo.Controls.Add(Me.btnPrev)
        Me.pnlRecInfo.Controls.Add(Me.btnNext)
        Me.pnlRecInfo.Controls.Add(Me.txtRecCount)
        Me.pnlRecInfo.Controls.Add(Me.txtRecInfo)
        Me.pnlRecInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRecInfo.Location = New System.Drawing.Point(0, 697)
        Me.pnlRecInfo.Name = "pnlRecInfo"
        Me.pnlRecInfo.Size = New System.Drawing.Size(873, 24)
        Me.pnlRecInfo.TabIndex = 18
        '
        'chMinimize
        '
        Me.chMinimize.Location = New System.Drawing.Point(432, 2)
        Me.chMinimize.Name = "chMinimize"
        Me.chMinimize.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chMinimize.Properties.Appearance.Options.UseFont = True
        Me.chMinimize.Properties.Caption = "Minimize Toolbar"
        Me.chMinimize.Size = New System.Drawing.Size(137, 19)
        Me.chMinimize.TabIndex = 21
        '
        'chAutoSave
        '
        Me.chAutoSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.chAutoSave.Location = New System.Drawing.Point(350, 2)
        Me.chAutoSave.Name = "chAutoSave"
        Me.chAutoSave.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chAutoSave.Properties.Appearance.Options.UseFont = True
        Me.chAutoSave.Properties.Caption = "Auto Save"
        Me.chAutoSave.Size = New System.Drawing.Size(91, 19)
        Me.chAutoSave.TabIndex = 20
        '
        'btnPrev
        '
        Me.btnPrev.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrev.Enabled = False
        Me.btnPrev.Location = New System.Drawing.Point(591, 2)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(75, 20)
        Me.btnPrev.TabIndex = 19
        Me.btnPrev.Text = "<- Prev"
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNext.Location = New System.Drawing.Point(666, 2)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 20)
        Me.btnNext.TabIndex = 18
        Me.btnNext.Text = "Next ->"
        '
        'txtRecCount
        '
        Me.txtRecCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRecCount.Location = New System.Drawing.Point(741, 2)
        Me.txtRecCount.Name = "txtRecCount"
        Me.txtRecCount.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtRecCount.Properties.ReadOnly = True
        Me.txtRecCount.Size = New System.Drawing.Size(130, 18)
        Me.txtRecCount.TabIndex = 17
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "New Item"
        '
        'rcGroup1
        '
        Me.rcGroup1.Name = "rcGroup1"
        Me.rcGroup1.Text = "New"
        '
        'rbBOMGroup1
        '
        Me.rbBOMGroup1.ItemLinks.Add(Me.rbLevItemTypeSearch)
        Me.rbBOMGroup1.Name = "rbBOMGroup1"
        Me.rbBOMGroup1.Text = "Replace BOM Item"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Edit = Me.repDetTxtStock
        Me.BarEditItem1.Id = 17
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 150
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "RibbonPageGroup2"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarEditItem2)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.brPriceChange)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Pricing Info"
        Me.RibbonPageGroup3.Visible = False
        '
        'brRangesPriceChange
        '
        Me.brRangesPriceChange.CategoryGuid = New System.Guid("702a3281-3ec2-4128-bb67-82472b5f2e96")
        Me.brRangesPriceChange.Edit = Me.RepositoryItemSpinEdit2
        Me.brRangesPriceChange.EditValue = New Decimal(New Integer() {0, 0, 0, 131072})
        Me.brRangesPriceChange.Id = 82
        Me.brRangesPriceChange.Name = "brRangesPriceChange"
        Me.brRangesPriceChange.Width = 80
        '
        'lblRepProd
        '
        Me.lblRepProd.Location = New System.Drawing.Point(795, 35)
        Me.lblRepProd.Name = "lblRepProd"
        Me.lblRepProd.Size = New System.Drawing.Size(0, 13)
        Me.lblRepProd.TabIndex = 19
        Me.lblRepProd.Visible = False
        '
        'lblRepMat
        '
        Me.lblRepMat.Location = New System.Drawing.Point(796, 61)
        Me.lblRepMat.Name = "lblRepMat"
        Me.lblRepMat.Size = New System.Drawing.Size(0, 13)
        Me.lblRepMat.TabIndex = 21
        Me.lblRepMat.Visible = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.popUpChTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.popUpUnTickAll)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'popUpChTickAll
        '
        Me.popUpChTickAll.Caption = "Tick All"
        Me.popUpChTickAll.Id = 0
    End Sub

End Class
