Partial Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditablePartyBill))
        Me.LblPrdDltLine.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrdDltLine.Location = New System.Drawing.Point(111, 124)
        Me.LblPrdDltLine.Name = "LblPrdDltLine"
        Me.LblPrdDltLine.Size = New System.Drawing.Size(627, 2)
        Me.LblPrdDltLine.TabIndex = 5784
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(335, ClmNo_IGSTAmt)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 12)
        Me.Label5.TabIndex = 5783
        Me.Label5.Text = "Bill Date:"
        '
        'DTPDate
        '
        Me.DTPDate.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.CustomFormat = "dd-MMM-yyy"
        Me.DTPDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(394, ClmNo_HSNCode)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(130, 21)
        Me.DTPDate.TabIndex = ClmNo_Qty
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.Enabled = False
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyCode.Location = New System.Drawing.Point(867, 61)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(84, 22)
        Me.TxtPartyCode.TabIndex = 20
        Me.TxtPartyCode.Tag = "PartyCode"
        Me.TxtPartyCode.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(790, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 12)
        Me.Label13.TabIndex = 5781
        Me.Label13.Text = "Party Code:"
        Me.Label13.Visible = False
        '
        'LblPartyNm
        '
        Me.LblPartyNm.AutoSize = True
        Me.LblPartyNm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPartyNm.Location = New System.Drawing.Point(26, 66)
        Me.LblPartyNm.Name = "LblPartyNm"
        Me.LblPartyNm.Size = New System.Drawing.Size(ClmNo_HSNCode, 12)
        Me.LblPartyNm.TabIndex = 5777
        Me.LblPartyNm.Text = "Party:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(817, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 12)
        Me.Label7.TabIndex = 5772
        Me.Label7.Text = "Ref. No.:"
        Me.Label7.Visible = False
        '
        'TxtRefNo
        '
        Me.TxtRefNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Location = New System.Drawing.Point(867, 128)
        Me.TxtRefNo.MaxLength = 10
        Me.TxtRefNo.MyText = Nothing
        Me.TxtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.SecurityCode = Nothing
        Me.TxtRefNo.Size = New System.Drawing.Size(52, 22)
        Me.TxtRefNo.TabIndex = 11
        Me.TxtRefNo.Tag = "RefNo"
        Me.TxtRefNo.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(224, 151)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 12)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Product :"
        '
        'TxtProdCode
        '
        Me.TxtProdCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtProdCode.Enabled = False
        Me.TxtProdCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtProdCode.Location = New System.Drawing.Point(675, 120)
        Me.TxtProdCode.MyText = Nothing
        Me.TxtProdCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdCode.Name = "TxtProdCode"
        Me.TxtProdCode.SecurityCode = Nothing
        Me.TxtProdCode.Size = New System.Drawing.Size(55, 22)
        Me.TxtProdCode.TabIndex = 24
        Me.TxtProdCode.Tag = "ProdId"
        Me.TxtProdCode.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(594, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 12)
        Me.Label2.TabIndex = 5767
        Me.Label2.Text = "Product Code:"
        Me.Label2.Visible = False
        '
        'CmbBarcode
        '
        Me.CmbBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBarcode.FormattingEnabled = True
        Me.CmbBarcode.Location = New System.Drawing.Point(691, 198)
        Me.CmbBarcode.Name = "CmbBarcode"
        Me.CmbBarcode.Size = New System.Drawing.Size(ClmNo_CGST, 21)
        Me.CmbBarcode.TabIndex = ClmNo_IsKit
        Me.CmbBarcode.Tag = "BType"
        Me.CmbBarcode.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(74, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 12)
        Me.Label17.TabIndex = 5761
        Me.Label17.Text = "Qty:"
        '
        'TxtQty
        '
        Me.TxtQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtQty.Location = New System.Drawing.Point(110, 172)
        Me.TxtQty.MaxLength = 1000
        Me.TxtQty.MyText = Nothing
        Me.TxtQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.SecurityCode = Nothing
        Me.TxtQty.Size = New System.Drawing.Size(60, 22)
        Me.TxtQty.TabIndex = 35
        Me.TxtQty.Tag = "Barcode"
        '
        'TxtPurRate
        '
        Me.TxtPurRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPurRate.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPurRate.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPurRate.Enabled = False
        Me.TxtPurRate.EnterColor = System.Drawing.Color.Empty
        Me.TxtPurRate.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPurRate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPurRate.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPurRate.Location = New System.Drawing.Point(469, 222)
        Me.TxtPurRate.MaxLength = 10
        Me.TxtPurRate.MyText = Nothing
        Me.TxtPurRate.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPurRate.Name = "TxtPurRate"
        Me.TxtPurRate.SecurityCode = Nothing
        Me.TxtPurRate.Size = New System.Drawing.Size(ClmNo_CGST, 22)
        Me.TxtPurRate.TabIndex = 27
        Me.TxtPurRate.Tag = "PRate"
        Me.TxtPurRate.Visible = False
        '
        'GridData
        '
        Me.GridData.AllowUserSort = True
        Me.GridData.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GridData.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        Me.GridData.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 1
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridData.DefaultRowHeight = CType(20, Short)
        Me.GridData.DisplayRowNumber = True
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GridData.Location = New System.Drawing.Point(2, 242)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 1
        Me.GridData.Size = New System.Drawing.Size(728, 209)
        Me.GridData.TabIndex = 125
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Location = New System.Drawing.Point(111, 86)
        Me.TxtRemarks.MaxLength = 1000
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(337, 22)
        Me.TxtRemarks.TabIndex = 19
        Me.TxtRemarks.Tag = "Remarks.."
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(588, 222)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 25)
        Me.Label30.TabIndex = 5812
        Me.Label30.Text = "Amt after Less Disc:"
        Me.Label30.Visible = False
        '
        'TxtDiscLessAmt
        '
        Me.TxtDiscLessAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscLessAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscLessAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDiscLessAmt.Enabled = False
        Me.TxtDiscLessAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscLessAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscLessAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscLessAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscLessAmt.Location = New System.Drawing.Point(649, 221)
        Me.TxtDiscLessAmt.MaxLength = 1000
        Me.TxtDiscLessAmt.MyText = Nothing
        Me.TxtDiscLessAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscLessAmt.Name = "TxtDiscLessAmt"
        Me.TxtDiscLessAmt.SecurityCode = Nothing
        Me.TxtDiscLessAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtDiscLessAmt.TabIndex = ClmNo_CGSTAmt
        Me.TxtDiscLessAmt.Tag = "Barcode"
        Me.TxtDiscLessAmt.Visible = False
        '
        'PnlAmtSmmryBrdr
        '
        Me.PnlAmtSmmryBrdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmtSmmryBrdr.Location = New System.Drawing.Point(-3, 455)
        Me.PnlAmtSmmryBrdr.Name = "PnlAmtSmmryBrdr"
        Me.PnlAmtSmmryBrdr.Size = New System.Drawing.Size(745, 124)
        Me.PnlAmtSmmryBrdr.TabIndex = 5816
        '
        'PnlHdr
        '
        Me.PnlHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHdr.Location = New System.Drawing.Point(-1, -11)
        Me.PnlHdr.Name = "PnlHdr"
        Me.PnlHdr.Size = New System.Drawing.Size(813, 252)
        Me.PnlHdr.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(604, 203)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 12)
        Me.Label24.TabIndex = 5764
        Me.Label24.Text = "Avail. Barcode:"
        Me.Label24.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(437, 228)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 5760
        Me.Label25.Text = "Pur.Rate:"
        Me.Label25.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'LnkLblAdrs
        '
        Me.LnkLblAdrs.AutoSize = True
        Me.LnkLblAdrs.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblAdrs.Location = New System.Drawing.Point(454, 90)
        Me.LnkLblAdrs.Name = "LnkLblAdrs"
        Me.LnkLblAdrs.Size = New System.Drawing.Size(70, 12)
        Me.LnkLblAdrs.TabIndex = 5930
        Me.LnkLblAdrs.TabStop = True
        Me.LnkLblAdrs.Tag = "Ad"
        Me.LnkLblAdrs.Text = "Edit Address"
        '
        'FrmEditablePartyBill
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.Controls.Add(Me.LnkLblAdrs)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmEditablePartyBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Generate (Editable) Party Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlAddress.ResumeLayout(False)
        Me.PnlAddress.PerformLayout()
        Me.PnlPayMode.ResumeLayout(False)
        Me.PnlPayMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
