Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        Me.btEdit.Size = New System.Drawing.Size(152, 26)
        Me.btEdit.TabIndex = 3
        Me.btEdit.Text = "Switch to edit mode"
        Me.btEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btEdit.UseVisualStyleBackColor = False
        '
        'btView
        '
        Me.btView.BackColor = System.Drawing.Color.Transparent
        Me.btView.Enabled = False
        Me.btView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btView.Image = CType(resources.GetObject("btView.Image"), System.Drawing.Image)
        Me.btView.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btView.Location = New System.Drawing.Point(344, 6)
        Me.btView.Name = "btView"
        Me.btView.Size = New System.Drawing.Size(152, 26)
        Me.btView.TabIndex = 3
        Me.btView.Text = "Switch to view mode"
        Me.btView.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btView.UseVisualStyleBackColor = False
        '
        'EditBox
        '
        Me.EditBox.AcceptsTab = True
        Me.EditBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.EditBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EditBox.Location = New System.Drawing.Point(32, -8)
        Me.EditBox.Multiline = True
        Me.EditBox.Name = "EditBox"
        Me.EditBox.Size = New System.Drawing.Size(80, 8)
        Me.EditBox.TabIndex = 52
        Me.EditBox.Text = "EditBox"
        Me.EditBox.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "FACE05.ICO")
        Me.ImageList2.Images.SetKeyName(2, "FACE01.ICO")
        Me.ImageList2.Images.SetKeyName(3, "FACE02.ICO")
        Me.ImageList2.Images.SetKeyName(4, "FACE03.ICO")
        Me.ImageList2.Images.SetKeyName(5, "FACE04.ICO")
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(929, 627)
        Me.XtraTabControl1.TabIndex = 31
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.pMain)
        Me.XtraTabPage1.Controls.Add(Me.pTop)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(920, 596)
        Me.XtraTabPage1.Text = "Current Screen"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(920, 596)
        Me.XtraTabPage2.Text = "New Screen"
        '
        'frmStockRecords
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(929, 627)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockRecords"
        Me.Text = "frmHelpMe"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.pZTabHolder.ResumeLayout(False)
        Me.tcStock.ResumeLayout(False)
        Me.tpStockRec.ResumeLayout(False)
        Me.tpStockRec.PerformLayout()
        CType(Me.dePubDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dePubDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpiryDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCollSetFreq.ResumeLayout(False)
        Me.tpColour.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.tpRange.ResumeLayout(False)
        Me.tpRange.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.cmsSuppCodes.ResumeLayout(False)
        Me.cmsDefSupp.ResumeLayout(False)
        Me.tpStruct.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.pn4.ResumeLayout(False)
        Me.pn3.ResumeLayout(False)
        Me.pn2.ResumeLayout(False)
        Me.pn1.ResumeLayout(False)
        CType(Me.pbDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGrooveWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdgeWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBOM.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.cmAll.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.tpSuppliers.ResumeLayout(False)
        Me.tpSuppliers.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.tpRoute.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.tpCosting.ResumeLayout(False)
        Me.tpCosting.PerformLayout()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDocs.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.tcTools.ResumeLayout(False)
        Me.tTDetails.ResumeLayout(False)
        Me.tcDetails.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.chkboxRepMat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxRepProd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcBulkCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBulkCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.pbCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nCopyUpDwn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTColours.ResumeLayout(False)
        CType(Me.xtcColours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcColours.ResumeLayout(False)
        Me.xtpCol1.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        Me.xtpCol2.ResumeLayout(False)
        CType(Me.pbcColours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCols.ResumeLayout(False)
        Me.xtpColFilter1.ResumeLayout(False)
        Me.xtpColFilter1.PerformLayout()
        CType(Me.clboxColSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgColCopyOpt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgColCopyOpt1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pColMatTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pColMatTypes.ResumeLayout(False)
        CType(Me.clboxColMatTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pColProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pColProdTypes.ResumeLayout(False)
        CType(Me.clboxColProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpColFilter2.ResumeLayout(False)
        CType(Me.gcColourFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvColourFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcColours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvColours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTRanges.ResumeLayout(False)
        Me.tcRanges.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.tcRangesOpts.ResumeLayout(False)
        Me.tpRangeByFilter.ResumeLayout(False)
        Me.tpRangeByFilter.PerformLayout()
        CType(Me.clboxSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgRangeCopyOpt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgRangeCopyOpt1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pRangeMatTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRangeMatTypes.ResumeLayout(False)
        CType(Me.clboxMatTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pRangeProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRangeProdTypes.ResumeLayout(False)
        CType(Me.clboxProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRangeByFile.ResumeLayout(False)
        CType(Me.gcRangeFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRangeFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbcRanges.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTStruct.ResumeLayout(False)
        Me.tTStruct.PerformLayout()
        Me.tTBOM.ResumeLayout(False)
        CType(Me.xtcBOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcBOM.ResumeLayout(False)
        Me.xtpBOM1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        Me.xtpBOM2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcBOMProdFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBOMProdFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcBOMBomFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBOMBomFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbcBomRep.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTSuppliers.ResumeLayout(False)
        Me.tTSuppliers.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
