Partial Public Class frmSalesNew
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart9()
		Me.cboxVATEnv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATEnv.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATEnv.ItemHeight = 13
		Me.cboxVATEnv.Location = New System.Drawing.Point(584, 56)
		Me.cboxVATEnv.MaxLength = 25
		Me.cboxVATEnv.Name = "cboxVATEnv"
		Me.cboxVATEnv.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATEnv.TabIndex = 335
		Me.cboxVATEnv.TabStop = False
		'
		'cboxVATFloor
		'
		Me.cboxVATFloor.BackColor = System.Drawing.Color.MistyRose
		Me.cboxVATFloor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cboxVATFloor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATFloor.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATFloor.ItemHeight = 13
		Me.cboxVATFloor.Location = New System.Drawing.Point(496, 56)
		Me.cboxVATFloor.MaxLength = 25
		Me.cboxVATFloor.Name = "cboxVATFloor"
		Me.cboxVATFloor.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATFloor.TabIndex = 334
		Me.cboxVATFloor.TabStop = False
		'
		'cboxVATFit
		'
		Me.cboxVATFit.BackColor = System.Drawing.Color.MistyRose
		Me.cboxVATFit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cboxVATFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATFit.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATFit.ItemHeight = 13
		Me.cboxVATFit.Location = New System.Drawing.Point(408, 56)
		Me.cboxVATFit.MaxLength = 25
		Me.cboxVATFit.Name = "cboxVATFit"
		Me.cboxVATFit.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATFit.TabIndex = 333
		Me.cboxVATFit.TabStop = False
		'
		'cboxVATTile
		'
		Me.cboxVATTile.BackColor = System.Drawing.Color.MistyRose
		Me.cboxVATTile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cboxVATTile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATTile.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATTile.ItemHeight = 13
		Me.cboxVATTile.Location = New System.Drawing.Point(320, 56)
		Me.cboxVATTile.MaxLength = 25
		Me.cboxVATTile.Name = "cboxVATTile"
		Me.cboxVATTile.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATTile.TabIndex = 332
		Me.cboxVATTile.TabStop = False
		'
		'cboxVATAppl
		'
		Me.cboxVATAppl.BackColor = System.Drawing.Color.MistyRose
		Me.cboxVATAppl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cboxVATAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATAppl.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATAppl.ItemHeight = 13
		Me.cboxVATAppl.Location = New System.Drawing.Point(144, 56)
		Me.cboxVATAppl.MaxLength = 25
		Me.cboxVATAppl.Name = "cboxVATAppl"
		Me.cboxVATAppl.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATAppl.TabIndex = 331
		Me.cboxVATAppl.TabStop = False
		'
		'cboxVATFurn
		'
		Me.cboxVATFurn.BackColor = System.Drawing.Color.MistyRose
		Me.cboxVATFurn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cboxVATFurn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboxVATFurn.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.cboxVATFurn.ItemHeight = 13
		Me.cboxVATFurn.Location = New System.Drawing.Point(56, 56)
		Me.cboxVATFurn.MaxLength = 25
		Me.cboxVATFurn.Name = "cboxVATFurn"
		Me.cboxVATFurn.Size = New System.Drawing.Size(80, 21)
		Me.cboxVATFurn.TabIndex = 329
		Me.cboxVATFurn.TabStop = False
		'
		'txtEnv
		'
		Me.txtEnv.BackColor = System.Drawing.Color.Honeydew
		Me.txtEnv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEnv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEnv.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
		Me.txtEnv.Location = New System.Drawing.Point(584, 32)
		Me.txtEnv.MaxLength = 11
		Me.txtEnv.Name = "txtEnv"
		Me.txtEnv.Size = New System.Drawing.Size(80, 21)
		Me.txtEnv.TabIndex = 328
		Me.txtEnv.Tag = ""
		Me.txtEnv.Text = "0.00"
		'
		'txtFloor
		'
		Me.txtFloor.BackColor = System.Drawing.Color.Honeydew
		Me.txtFloor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFloor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFloor.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
		Me.txtFloor.Location = New System.Drawing.Point(496, 32)
		Me.txtFloor.MaxLength = 11
		Me.txtFloor.Name = "txtFloor"
		Me.txtFloor.Size = New System.Drawing.Size(80, 21)
		Me.txtFloor.TabIndex = 327
		Me.txtFloor.Tag = ""
		Me.txtFloor.Text = "0.00"
		'
		'txtFit
		'
		Me.txtFit.BackColor = System.Drawing.Color.Honeydew
		Me.txtFit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFit.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
		Me.txtFit.Location = New System.Drawing.Point(408, 32)
		Me.txtFit.MaxLength = 11
		Me.txtFit.Name = "txtFit"
		Me.txtFit.Size = New System.Drawing.Size(80, 21)
		Me.txtFit.TabIndex = 326
		Me.txtFit.Tag = ""
		Me.txtFit.Text = "0.00"
		'
		'txtTile
		'
		Me.txtTile.BackColor = System.Drawing.Color.Honeydew
		Me.txtTile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtTile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTile.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
		Me.txtTile.Location = New System.Drawing.Point(320, 32)
		Me.txtTile.MaxLength = 11
		Me.txtTile.Name = "txtTile"
		Me.txtTile.Size = New System.Drawing.Size(80, 21)
		Me.txtTile.TabIndex = 325
		Me.txtTile.Tag = ""
		Me.txtTile.Text = "0.00"
		'
		'txtVATAppl
		'
		Me.txtVATAppl.BackColor = System.Drawing.Color.MistyRose
		Me.txtVATAppl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtVATAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVATAppl.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.txtVATAppl.Location = New System.Drawing.Point(144, 32)
		Me.txtVATAppl.MaxLength = 11
		Me.txtVATAppl.Name = "txtVATAppl"
		Me.txtVATAppl.Size = New System.Drawing.Size(80, 21)
		Me.txtVATAppl.TabIndex = 324
		Me.txtVATAppl.TabStop = False
		Me.txtVATAppl.Text = "0.00"
		'
		'txtFurn
		'
		Me.txtFurn.BackColor = System.Drawing.Color.MistyRose
		Me.txtFurn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFurn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFurn.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
		Me.txtFurn.Location = New System.Drawing.Point(56, 32)
		Me.txtFurn.MaxLength = 11
		Me.txtFurn.Name = "txtFurn"
		Me.txtFurn.Size = New System.Drawing.Size(80, 21)
		Me.txtFurn.TabIndex = 323
		Me.txtFurn.TabStop = False
		Me.txtFurn.Text = "0.00"
		'
		'Label88
		'
		Me.Label88.BackColor = System.Drawing.Color.Transparent
		Me.Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label88.ForeColor = System.Drawing.Color.Navy
		Me.Label88.Location = New System.Drawing.Point(8, 54)
		Me.Label88.Name = "Label88"
		Me.Label88.Size = New System.Drawing.Size(48, 24)
		Me.Label88.TabIndex = 330
		Me.Label88.Text = "VAT->"
		Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label101
		'
		Me.Label101.BackColor = System.Drawing.Color.Transparent
		Me.Label101.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label101.ForeColor = System.Drawing.Color.Navy
		Me.Label101.Location = New System.Drawing.Point(8, 118)
		Me.Label101.Name = "Label101"
		Me.Label101.Size = New System.Drawing.Size(48, 24)
		Me.Label101.TabIndex = 360
		Me.Label101.Text = "VAT->"
		Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblORDERNO
		'
		Me.lblORDERNO.BackColor = System.Drawing.Color.White
		Me.lblORDERNO.Dock = System.Windows.Forms.DockStyle.Top
		Me.lblORDERNO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.lblORDERNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblORDERNO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblORDERNO.Location = New System.Drawing.Point(0, 0)
		Me.lblORDERNO.Name = "lblORDERNO"
		Me.lblORDERNO.Size = New System.Drawing.Size(966, 18)
		Me.lblORDERNO.TabIndex = 4
		Me.lblORDERNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Splitter4
		'
		Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(150, Byte), CType(161, Byte), CType(207, Byte))
		Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
		Me.Splitter4.Location = New System.Drawing.Point(0, 20)
		Me.Splitter4.Name = "Splitter4"
		Me.Splitter4.Size = New System.Drawing.Size(968, 4)
		Me.Splitter4.TabIndex = 29
		Me.Splitter4.TabStop = False
		'
		'frmSalesNew
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(968, 640)
		Me.Controls.Add(Me.pMain)
		Me.Controls.Add(Me.Splitter4)
		Me.Controls.Add(Me.pTop)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmSalesNew"
		Me.Text = "frmSalesNew"
		Me.pTop.ResumeLayout(False)
		Me.pMain.ResumeLayout(False)
		Me.tcNewOrder.ResumeLayout(False)
		Me.tpOrders.ResumeLayout(False)
		Me.pSOrds.ResumeLayout(False)
		Me.pCopy.ResumeLayout(False)
		Me.pCopy.PerformLayout()
		Me.pErrors.ResumeLayout(False)
		CType(Me.dgOrders, System.ComponentModel.ISupportInitialize).EndInit()
		Me.cmsCopy.ResumeLayout(False)
		Me.pSOSummary.ResumeLayout(False)
		Me.pSOFilter.ResumeLayout(False)
		Me.pSOFilter.PerformLayout()
		Me.cmsSOFilter.ResumeLayout(False)
		Me.tpCustDetails.ResumeLayout(False)
		Me.tpCustDetails.PerformLayout()
		Me.pCustDetails.ResumeLayout(False)
		Me.pPostCodes.ResumeLayout(False)
		Me.tpDelivery.ResumeLayout(False)
		Me.tpDelivery.PerformLayout()
		Me.pDelDetails.ResumeLayout(False)
		Me.pPostCodesDel.ResumeLayout(False)
		Me.tpOrderInfo.ResumeLayout(False)
		Me.tpOrderInfo.PerformLayout()
		Me.pCollection.ResumeLayout(False)
		Me.pCollection.PerformLayout()
		Me.pCollectionOther.ResumeLayout(False)
		Me.pCollectionOther.PerformLayout()
		Me.tpOrderDetails.ResumeLayout(False)
		Me.pItems.ResumeLayout(False)
		Me.pLinkOrdItems.ResumeLayout(False)
		Me.pItemNotes.ResumeLayout(False)
		Me.pItemNotes.PerformLayout()
		Me.cmsItems.ResumeLayout(False)
		Me.pOrdDetails.ResumeLayout(False)
		Me.pOrdDetails.PerformLayout()
		Me.pFindCodes.ResumeLayout(False)
		Me.tpPricing.ResumeLayout(False)
		Me.pOrdItemsPrice.ResumeLayout(False)
		Me.cmsPricing.ResumeLayout(False)
		Me.pItemTotals.ResumeLayout(False)
		Me.pItemTotals.PerformLayout()
		Me.pCredit.ResumeLayout(False)
		Me.pOrderPrices.ResumeLayout(False)
		Me.pExtraPricing.ResumeLayout(False)
		Me.pExtraPricing.PerformLayout()
		Me.pCollDate.ResumeLayout(False)
		Me.pStore.ResumeLayout(False)
		Me.pDelDates.ResumeLayout(False)
		Me.pCollectDate.ResumeLayout(False)
		Me.pCollectDate.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

End Class
