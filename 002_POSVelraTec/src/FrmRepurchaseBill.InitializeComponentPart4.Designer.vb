Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRepurchaseBill))
        Me.LblCommssnRecvdAmt.Location = New System.Drawing.Point(395, 663)
        Me.LblCommssnRecvdAmt.Name = "LblCommssnRecvdAmt"
        Me.LblCommssnRecvdAmt.Size = New System.Drawing.Size(120, 22)
        Me.LblCommssnRecvdAmt.TabIndex = 5938
        Me.LblCommssnRecvdAmt.Text = "0"
        Me.LblCommssnRecvdAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCommssnRecvd
        '
        Me.LblCommssnRecvd.AutoSize = True
        Me.LblCommssnRecvd.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCommssnRecvd.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCommssnRecvd.Location = New System.Drawing.Point(392, 648)
        Me.LblCommssnRecvd.Name = "LblCommssnRecvd"
        Me.LblCommssnRecvd.Size = New System.Drawing.Size(118, ClmNo_Qty)
        Me.LblCommssnRecvd.TabIndex = 5937
        Me.LblCommssnRecvd.Text = "COMMSSN. RECVD"
        Me.ToolTip1.SetToolTip(Me.LblCommssnRecvd, "Commission Received on Sale")
        '
        'LnkLblPayMode
        '
        Me.LnkLblPayMode.AutoSize = True
        Me.LnkLblPayMode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblPayMode.Location = New System.Drawing.Point(548, 494)
        Me.LnkLblPayMode.Name = "LnkLblPayMode"
        Me.LnkLblPayMode.Size = New System.Drawing.Size(60, 12)
        Me.LnkLblPayMode.TabIndex = 5929
        Me.LnkLblPayMode.TabStop = True
        Me.LnkLblPayMode.Tag = "PAYMODE"
        Me.LnkLblPayMode.Text = "PAYMODE"
        '
        'CmbBillType
        '
        Me.CmbBillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBillType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBillType.FormattingEnabled = True
        Me.CmbBillType.Location = New System.Drawing.Point(125, ClmNo_ProdTye)
        Me.CmbBillType.Name = "CmbBillType"
        Me.CmbBillType.Size = New System.Drawing.Size(127, 21)
        Me.CmbBillType.TabIndex = 10
        Me.CmbBillType.Tag = "BillType"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(ClmNo_ProdTye, ClmNo_HSNCode)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 12)
        Me.Label40.TabIndex = 5893
        Me.Label40.Text = "Bill Type:"
        '
        'TxtSType
        '
        Me.TxtSType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtSType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.ALL
        Me.TxtSType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSType.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.Location = New System.Drawing.Point(124, 149)
        Me.TxtSType.MaxLength = 100
        Me.TxtSType.MyText = Nothing
        Me.TxtSType.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtSType.Name = "TxtSType"
        Me.TxtSType.ReadOnly = True
        Me.TxtSType.SecurityCode = Nothing
        Me.TxtSType.Size = New System.Drawing.Size(16, 22)
        Me.TxtSType.TabIndex = 20
        Me.TxtSType.Tag = "ProductName"
        Me.TxtSType.Text = "B"
        '
        'LblTotalBV
        '
        Me.LblTotalBV.AutoSize = True
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(5, 516)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalBV.TabIndex = 5840
        Me.LblTotalBV.Tag = "Total B.V."
        Me.LblTotalBV.Text = "Total B.V."
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalBV.Enabled = False
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalBV.Location = New System.Drawing.Point(5, 531)
        Me.TxtTotalBV.MaxLength = 1000
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(80, 22)
        Me.TxtTotalBV.TabIndex = 5839
        Me.TxtTotalBV.Tag = "Barcode"
        '
        'BtnHoldBill
        '
        Me.BtnHoldBill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHoldBill.Location = New System.Drawing.Point(577, 572)
        Me.BtnHoldBill.Name = "BtnHoldBill"
        Me.BtnHoldBill.Size = New System.Drawing.Size(56, 24)
        Me.BtnHoldBill.TabIndex = 5891
        Me.BtnHoldBill.Text = "&Hold"
        Me.ToolTip1.SetToolTip(Me.BtnHoldBill, "Reset For New Record - (Alt+R)")
        Me.BtnHoldBill.UseVisualStyleBackColor = True
        Me.BtnHoldBill.Visible = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(455, 572)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 80
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(388, 572)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 24)
        Me.BtnSave.TabIndex = 75
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnReset
        '
        Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReset.Location = New System.Drawing.Point(525, 572)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(52, 24)
        Me.BtnReset.TabIndex = 85
        Me.BtnReset.Text = "&Reset"
        Me.ToolTip1.SetToolTip(Me.BtnReset, "Reset For New Record - (Alt+R)")
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.White
        Me.TxtPartyCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.ALL
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.Location = New System.Drawing.Point(124, 58)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(128, 22)
        Me.TxtPartyCode.TabIndex = 18
        Me.TxtPartyCode.Tag = "PartyCode"
        '
        'TxtFormNo
        '
        Me.TxtFormNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFormNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.ALL
        Me.TxtFormNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFormNo.Enabled = False
        Me.TxtFormNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtFormNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFormNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFormNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtFormNo.Location = New System.Drawing.Point(689, 115)
        Me.TxtFormNo.MyText = Nothing
        Me.TxtFormNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFormNo.Name = "TxtFormNo"
        Me.TxtFormNo.SecurityCode = Nothing
        Me.TxtFormNo.Size = New System.Drawing.Size(55, 22)
        Me.TxtFormNo.TabIndex = 16
        Me.TxtFormNo.Tag = "ProdId"
        Me.TxtFormNo.Visible = False
        '
        'TxtDP1
        '
        Me.TxtDP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDP1.Enabled = False
        Me.TxtDP1.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDP1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP1.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDP1.Location = New System.Drawing.Point(680, 149)
        Me.TxtDP1.MaxLength = 10
        Me.TxtDP1.MyText = Nothing
        Me.TxtDP1.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP1.Name = "TxtDP1"
        Me.TxtDP1.SecurityCode = Nothing
        Me.TxtDP1.Size = New System.Drawing.Size(25, 22)
        Me.TxtDP1.TabIndex = 32
        Me.TxtDP1.Tag = "DP"
        Me.TxtDP1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(599, 644)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 12)
        Me.Label14.TabIndex = 5889
        Me.Label14.Text = "RETURN TO CUSOTMER"
        Me.Label14.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(518, 645)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 12)
        Me.Label13.TabIndex = 5888
        Me.Label13.Text = "Recv. Amount"
        Me.Label13.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(ClmNo_IsCommssnAsTDisc, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(ClmNo_CommssnOn, 12)
        Me.Label55.TabIndex = 5886
        Me.Label55.Text = "Name:"
        '
        'LblNetPayable
        '
        Me.LblNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNetPayable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNetPayable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblNetPayable.Location = New System.Drawing.Point(7, 572)
        Me.LblNetPayable.Name = "LblNetPayable"
        Me.LblNetPayable.Size = New System.Drawing.Size(126, 24)
        Me.LblNetPayable.TabIndex = 5815
        Me.LblNetPayable.Text = "0.00"
        Me.LblNetPayable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCashAmt
        '
        Me.TxtCashAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCashAmt.Enabled = False
        Me.TxtCashAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCashAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCashAmt.Location = New System.Drawing.Point(772, 531)
        Me.TxtCashAmt.MaxLength = 1000
        Me.TxtCashAmt.MyText = Nothing
        Me.TxtCashAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.Name = "TxtCashAmt"
        Me.TxtCashAmt.SecurityCode = Nothing
        Me.TxtCashAmt.Size = New System.Drawing.Size(80, 22)
        Me.TxtCashAmt.TabIndex = 5885
        Me.TxtCashAmt.Tag = "Barcode"
        '
        'TxtDelvPlace
        '
        Me.TxtDelvPlace.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.ALL
        Me.TxtDelvPlace.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDelvPlace.EnterColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDelvPlace.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDelvPlace.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Location = New System.Drawing.Point(85, 489)
        Me.TxtDelvPlace.MaxLength = 1000
        Me.TxtDelvPlace.MyText = Nothing
        Me.TxtDelvPlace.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Name = "TxtDelvPlace"
        Me.TxtDelvPlace.SecurityCode = Nothing
        Me.TxtDelvPlace.Size = New System.Drawing.Size(456, 22)
        Me.TxtDelvPlace.TabIndex = 65
        Me.TxtDelvPlace.Tag = "Remarks.."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(5, 494)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 12)
        Me.Label58.TabIndex = 5884
        Me.Label58.Text = "Delivery Place:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(773, 516)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 12)
        Me.Label53.TabIndex = 5879
        Me.Label53.Text = "Cash Amount"
        '
        'LblAvailQty
        '
        Me.LblAvailQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblAvailQty.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvailQty.ForeColor = System.Drawing.Color.DimGray
        Me.LblAvailQty.Location = New System.Drawing.Point(183, 175)
        Me.LblAvailQty.Name = "LblAvailQty"
        Me.LblAvailQty.Size = New System.Drawing.Size(50, 21)
        Me.LblAvailQty.TabIndex = 5866
        Me.LblAvailQty.Tag = "0.00"
        Me.LblAvailQty.Text = "0.00"
        Me.LblAvailQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblAvailQty, "Show Available Stock Qty.")
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(534, 121)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(ClmNo_IGSTAmt, 10)
        Me.Label52.TabIndex = 5863
        Me.Label52.Text = "TaxType:"
        Me.ToolTip1.SetToolTip(Me.Label52, "R.P.")
        Me.Label52.Visible = False
        '
        'TxtTaxType
        '
        Me.TxtTaxType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.ALL
        Me.TxtTaxType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxType.Enabled = False
        Me.TxtTaxType.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTaxType.Location = New System.Drawing.Point(539, 126)
        Me.TxtTaxType.MyText = Nothing
        Me.TxtTaxType.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.Name = "TxtTaxType"
        Me.TxtTaxType.SecurityCode = Nothing
        Me.TxtTaxType.Size = New System.Drawing.Size(31, 22)
        Me.TxtTaxType.TabIndex = 5862
        Me.TxtTaxType.Tag = "ProdId"
        Me.TxtTaxType.Visible = False
        '
        'LblTotalVDisc
        '
        Me.LblTotalVDisc.AutoSize = True
        Me.LblTotalVDisc.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalVDisc.Location = New System.Drawing.Point(240, 648)
        Me.LblTotalVDisc.Name = "LblTotalVDisc"
        Me.LblTotalVDisc.Size = New System.Drawing.Size(67, 12)
        Me.LblTotalVDisc.TabIndex = 5861
        Me.LblTotalVDisc.Text = "Total V.Disc."
        Me.LblTotalVDisc.Visible = False
        '
        'TxtTotalVDiscount
        '
        Me.TxtTotalVDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalVDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalVDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalVDiscount.Enabled = False
        Me.TxtTotalVDiscount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalVDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalVDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalVDiscount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalVDiscount.Location = New System.Drawing.Point(236, 663)
        Me.TxtTotalVDiscount.MaxLength = 1000
        Me.TxtTotalVDiscount.MyText = Nothing
        Me.TxtTotalVDiscount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalVDiscount.Name = "TxtTotalVDiscount"
        Me.TxtTotalVDiscount.SecurityCode = Nothing
        Me.TxtTotalVDiscount.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalVDiscount.TabIndex = 5860
        Me.TxtTotalVDiscount.Tag = "VDiscountAmt"
        Me.TxtTotalVDiscount.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(315, 121)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(ClmNo_CommssnOn, 10)
        Me.Label50.TabIndex = 5859
        Me.Label50.Text = "VDisc.:"
        Me.ToolTip1.SetToolTip(Me.Label50, "R.P.")
        Me.Label50.Visible = False
        '
        'TxtVDiscount
        '
        Me.TxtVDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtVDiscount.Enabled = False
        Me.TxtVDiscount.EnterColor = System.Drawing.Color.Empty
        Me.TxtVDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtVDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVDiscount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtVDiscount.Location = New System.Drawing.Point(317, 126)
        Me.TxtVDiscount.MaxLength = 10
        Me.TxtVDiscount.MyText = Nothing
        Me.TxtVDiscount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.Name = "TxtVDiscount"
        Me.TxtVDiscount.SecurityCode = Nothing
        Me.TxtVDiscount.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtVDiscount.TabIndex = 5858
        Me.TxtVDiscount.Tag = "VDiscount"
        Me.ToolTip1.SetToolTip(Me.TxtVDiscount, "Voucher Discount")
        Me.TxtVDiscount.Visible = False
        '
        'LblTotalFPoint
        '
        Me.LblTotalFPoint.AutoSize = True
        Me.LblTotalFPoint.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalFPoint.Location = New System.Drawing.Point(163, 648)
        Me.LblTotalFPoint.Name = "LblTotalFPoint"
        Me.LblTotalFPoint.Size = New System.Drawing.Size(70, 12)
        Me.LblTotalFPoint.TabIndex = 5857
        Me.LblTotalFPoint.Text = "Total F.Point"
        Me.LblTotalFPoint.Visible = False
        '
        'TxtTotalFPoint
        '
        Me.TxtTotalFPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalFPoint.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalFPoint.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalFPoint.Enabled = False
        Me.TxtTotalFPoint.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalFPoint.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalFPoint.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalFPoint.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalFPoint.Location = New System.Drawing.Point(159, 663)
        Me.TxtTotalFPoint.MaxLength = 1000
        Me.TxtTotalFPoint.MyText = Nothing
        Me.TxtTotalFPoint.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalFPoint.Name = "TxtTotalFPoint"
        Me.TxtTotalFPoint.SecurityCode = Nothing
        Me.TxtTotalFPoint.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalFPoint.TabIndex = 5856
        Me.TxtTotalFPoint.Tag = "Barcode"
        Me.TxtTotalFPoint.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(271, 121)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(ClmNo_CGST, 10)
        Me.Label48.TabIndex = 5855
        Me.Label48.Text = "F.Point:"
        Me.ToolTip1.SetToolTip(Me.Label48, "Fund Point")
        Me.Label48.Visible = False
        '
        'TxtFPoint
        '
        Me.TxtFPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPoint.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFPoint.Enabled = False
        Me.TxtFPoint.EnterColor = System.Drawing.Color.Empty
        Me.TxtFPoint.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFPoint.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPoint.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtFPoint.Location = New System.Drawing.Point(265, 126)
        Me.TxtFPoint.MaxLength = 10
        Me.TxtFPoint.MyText = Nothing
        Me.TxtFPoint.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.Name = "TxtFPoint"
        Me.TxtFPoint.SecurityCode = Nothing
        Me.TxtFPoint.Size = New System.Drawing.Size(51, 22)
        Me.TxtFPoint.TabIndex = 5854
        Me.TxtFPoint.Tag = "FPoint"
        Me.TxtFPoint.Visible = False
        '
        'CmbInvoiceType
        '
        Me.CmbInvoiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInvoiceType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbInvoiceType.FormattingEnabled = True
        Me.CmbInvoiceType.Location = New System.Drawing.Point(501, 8)
        Me.CmbInvoiceType.Name = "CmbInvoiceType"
        Me.CmbInvoiceType.Size = New System.Drawing.Size(130, 21)
        Me.CmbInvoiceType.TabIndex = 11
        Me.CmbInvoiceType.Tag = "BillType"
        Me.CmbInvoiceType.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(423, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(73, 12)
        Me.Label47.TabIndex = 5853
        Me.Label47.Text = "Invoice Type:"
        Me.Label47.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(467, 121)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 10)
        Me.Label46.TabIndex = 5852
        Me.Label46.Text = "Tax Excld DP:"
        Me.ToolTip1.SetToolTip(Me.Label46, "R.P.")
        Me.Label46.Visible = False
        '
        'TxtTaxExcldDP
        '
        Me.TxtTaxExcldDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxExcldDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxExcldDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxExcldDP.Enabled = False
        Me.TxtTaxExcldDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxExcldDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxExcldDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxExcldDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTaxExcldDP.Location = New System.Drawing.Point(460, 126)
        Me.TxtTaxExcldDP.MaxLength = 10
        Me.TxtTaxExcldDP.MyText = Nothing
        Me.TxtTaxExcldDP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxExcldDP.Name = "TxtTaxExcldDP"
        Me.TxtTaxExcldDP.SecurityCode = Nothing
        Me.TxtTaxExcldDP.Size = New System.Drawing.Size(78, 22)
        Me.TxtTaxExcldDP.TabIndex = 5851
        Me.TxtTaxExcldDP.Tag = "PR"
        Me.TxtTaxExcldDP.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(392, 121)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(67, 10)
        Me.Label45.TabIndex = 5850
        Me.Label45.Text = "Cmmssn Amt:"
        Me.ToolTip1.SetToolTip(Me.Label45, "R.P.")
        Me.Label45.Visible = False
        '
        'TxtCommssnAmt
        '
        Me.TxtCommssnAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssnAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCommssnAmt.Enabled = False
        Me.TxtCommssnAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssnAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCommssnAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssnAmt.Location = New System.Drawing.Point(387, 126)
        Me.TxtCommssnAmt.MaxLength = 10
        Me.TxtCommssnAmt.MyText = Nothing
        Me.TxtCommssnAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.Name = "TxtCommssnAmt"
        Me.TxtCommssnAmt.SecurityCode = Nothing
        Me.TxtCommssnAmt.Size = New System.Drawing.Size(72, 22)
        Me.TxtCommssnAmt.TabIndex = 5849
        Me.TxtCommssnAmt.Tag = "PR"
        Me.TxtCommssnAmt.Visible = False
        '
        'TxtTotalCommssn
        '
        Me.TxtTotalCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalCommssn.Enabled = False
        Me.TxtTotalCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalCommssn.Location = New System.Drawing.Point(313, 663)
        Me.TxtTotalCommssn.MaxLength = 1000
        Me.TxtTotalCommssn.MyText = Nothing
        Me.TxtTotalCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.Name = "TxtTotalCommssn"
        Me.TxtTotalCommssn.SecurityCode = Nothing
        Me.TxtTotalCommssn.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalCommssn.TabIndex = 5847
        Me.TxtTotalCommssn.Tag = "Barcode"
        Me.TxtTotalCommssn.Visible = False
        '
        'LblTotalPV
        '
        Me.LblTotalPV.AutoSize = True
        Me.LblTotalPV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalPV.Location = New System.Drawing.Point(89, 516)
        Me.LblTotalPV.Name = "LblTotalPV"
        Me.LblTotalPV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalPV.TabIndex = 5846
        Me.LblTotalPV.Text = "Total P.V."
        '
        'TxtTotalRP
        '
        Me.TxtTotalRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalRP.Enabled = False
        Me.TxtTotalRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalRP.Location = New System.Drawing.Point(79, 663)
        Me.TxtTotalRP.MaxLength = 1000
        Me.TxtTotalRP.MyText = Nothing
        Me.TxtTotalRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.Name = "TxtTotalRP"
        Me.TxtTotalRP.SecurityCode = Nothing
        Me.TxtTotalRP.Size = New System.Drawing.Size(81, 22)
        Me.TxtTotalRP.TabIndex = 5845
        Me.TxtTotalRP.Tag = "Total R.P."
        Me.TxtTotalRP.Visible = False
        '
        'LblTotalRP
        '
        Me.LblTotalRP.AutoSize = True
        Me.LblTotalRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRP.Location = New System.Drawing.Point(83, 648)
        Me.LblTotalRP.Name = "LblTotalRP"
        Me.LblTotalRP.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalRP.TabIndex = 5844
        Me.LblTotalRP.Tag = "Total R.P."
        Me.LblTotalRP.Text = "Total R.P."
        Me.LblTotalRP.Visible = False
        '
        'TxtTotalPV
        '
        Me.TxtTotalPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalPV.Enabled = False
        Me.TxtTotalPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalPV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalPV.Location = New System.Drawing.Point(85, 531)
        Me.TxtTotalPV.MaxLength = 1000
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(79, 22)
        Me.TxtTotalPV.TabIndex = 5843
        Me.TxtTotalPV.Tag = "Barcode"
        '
        'LblTotalCV
        '
        Me.LblTotalCV.AutoSize = True
        Me.LblTotalCV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalCV.Location = New System.Drawing.Point(14, 648)
        Me.LblTotalCV.Name = "LblTotalCV"
        Me.LblTotalCV.Size = New System.Drawing.Size(53, 12)
        Me.LblTotalCV.TabIndex = 5842
        Me.LblTotalCV.Text = "Total C.V."
        Me.LblTotalCV.Visible = False
        '
        'TxtTotalCV
        '
        Me.TxtTotalCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalCV.Enabled = False
        Me.TxtTotalCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalCV.Location = New System.Drawing.Point(5, 663)
        Me.TxtTotalCV.MaxLength = 1000
        Me.TxtTotalCV.MyText = Nothing
        Me.TxtTotalCV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCV.Name = "TxtTotalCV"
        Me.TxtTotalCV.SecurityCode = Nothing
        Me.TxtTotalCV.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalCV.TabIndex = 5841
        Me.TxtTotalCV.Tag = "Barcode"
        Me.TxtTotalCV.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(349, 121)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 10)
        Me.Label39.TabIndex = 5838
        Me.Label39.Text = "Cmmssn:"
        Me.ToolTip1.SetToolTip(Me.Label39, "R.P.")
        Me.Label39.Visible = False
        '
        'TxtCommssn
        '
        Me.TxtCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCommssn.Enabled = False
        Me.TxtCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssn.Location = New System.Drawing.Point(352, 126)
        Me.TxtCommssn.MaxLength = 10
        Me.TxtCommssn.MyText = Nothing
        Me.TxtCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.Name = "TxtCommssn"
        Me.TxtCommssn.SecurityCode = Nothing
        Me.TxtCommssn.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtCommssn.TabIndex = 5837
        Me.TxtCommssn.Tag = "PR"
        Me.TxtCommssn.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(237, 121)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 10)
        Me.Label38.TabIndex = 5836
        Me.Label38.Text = "RP:"
        Me.ToolTip1.SetToolTip(Me.Label38, "R.P.")
        Me.Label38.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(202, 121)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 10)
        Me.Label37.TabIndex = 5835
        Me.Label37.Text = "PV:"
        Me.ToolTip1.SetToolTip(Me.Label37, "P.V.")
        Me.Label37.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(167, 121)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 10)
        Me.Label36.TabIndex = 5834
        Me.Label36.Text = "CV:"
        Me.ToolTip1.SetToolTip(Me.Label36, "C.V.")
        Me.Label36.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(133, 121)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 10)
        Me.Label35.TabIndex = 5833
        Me.Label35.Text = "BV:"
        Me.ToolTip1.SetToolTip(Me.Label35, "B.V.")
        Me.Label35.Visible = False
        '
        'TxtRP
        '
        Me.TxtRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRP.Enabled = False
        Me.TxtRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRP.Location = New System.Drawing.Point(230, 126)
        Me.TxtRP.MaxLength = 10
        Me.TxtRP.MyText = Nothing
        Me.TxtRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.Name = "TxtRP"
        Me.TxtRP.SecurityCode = Nothing
        Me.TxtRP.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtRP.TabIndex = 5832
        Me.TxtRP.Tag = "PR"
        Me.TxtRP.Visible = False
        '
        'TxtPV
        '
        Me.TxtPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPV.Enabled = False
        Me.TxtPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPV.Location = New System.Drawing.Point(195, 126)
        Me.TxtPV.MaxLength = 10
        Me.TxtPV.MyText = Nothing
        Me.TxtPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.Name = "TxtPV"
        Me.TxtPV.SecurityCode = Nothing
        Me.TxtPV.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtPV.TabIndex = 5831
        Me.TxtPV.Tag = "PV"
        Me.TxtPV.Visible = False
        '
        'TxtCV
        '
        Me.TxtCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCV.Enabled = False
        Me.TxtCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCV.Location = New System.Drawing.Point(160, 126)
        Me.TxtCV.MaxLength = 10
        Me.TxtCV.MyText = Nothing
        Me.TxtCV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.Name = "TxtCV"
        Me.TxtCV.SecurityCode = Nothing
        Me.TxtCV.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtCV.TabIndex = 5830
        Me.TxtCV.Tag = "CV"
        Me.TxtCV.Visible = False
        '
        'TxtBV
        '
        Me.TxtBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtBV.Enabled = False
        Me.TxtBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtBV.Location = New System.Drawing.Point(125, 126)
        Me.TxtBV.MaxLength = 10
        Me.TxtBV.MyText = Nothing
        Me.TxtBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.Name = "TxtBV"
        Me.TxtBV.SecurityCode = Nothing
        Me.TxtBV.Size = New System.Drawing.Size(ClmNo_IsKit, 22)
        Me.TxtBV.TabIndex = 5829
        Me.TxtBV.Tag = "BV"
        Me.TxtBV.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(637, ClmNo_IsVoucherProd)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 12)
        Me.Label12.TabIndex = 5828
        Me.Label12.Text = "P.StateCode"
        Me.Label12.Visible = False
        '
        'TxtPartyStateCode
        '
        Me.TxtPartyStateCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyStateCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPartyStateCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
    End Sub

End Class
