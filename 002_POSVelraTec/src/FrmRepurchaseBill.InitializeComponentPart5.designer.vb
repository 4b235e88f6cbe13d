Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRepurchaseBill))
        Me.TxtPartyStateCode.Enabled = False
        Me.TxtPartyStateCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyStateCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPartyStateCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyStateCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyStateCode.Location = New System.Drawing.Point(714, 33)
        Me.TxtPartyStateCode.MaxLength = 1000
        Me.TxtPartyStateCode.MyText = Nothing
        Me.TxtPartyStateCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyStateCode.Name = "TxtPartyStateCode"
        Me.TxtPartyStateCode.SecurityCode = Nothing
        Me.TxtPartyStateCode.Size = New System.Drawing.Size(84, 22)
        Me.TxtPartyStateCode.TabIndex = 5827
        Me.TxtPartyStateCode.Tag = "StateCode"
        Me.TxtPartyStateCode.Visible = False
        '
        'ChkBxCForm
        '
        Me.ChkBxCForm.AutoSize = True
        Me.ChkBxCForm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxCForm.ForeColor = System.Drawing.Color.Black
        Me.ChkBxCForm.Location = New System.Drawing.Point(239, -6)
        Me.ChkBxCForm.Name = "ChkBxCForm"
        Me.ChkBxCForm.Size = New System.Drawing.Size(100, 16)
        Me.ChkBxCForm.TabIndex = 12
        Me.ChkBxCForm.Text = "Against C Form"
        Me.ChkBxCForm.UseVisualStyleBackColor = True
        '
        'TxtPartyGroupId
        '
        Me.TxtPartyGroupId.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyGroupId.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPartyGroupId.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPartyGroupId.Enabled = False
        Me.TxtPartyGroupId.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyGroupId.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPartyGroupId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyGroupId.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyGroupId.Location = New System.Drawing.Point(714, 7)
        Me.TxtPartyGroupId.MaxLength = 1000
        Me.TxtPartyGroupId.MyText = Nothing
        Me.TxtPartyGroupId.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyGroupId.Name = "TxtPartyGroupId"
        Me.TxtPartyGroupId.SecurityCode = Nothing
        Me.TxtPartyGroupId.Size = New System.Drawing.Size(84, 22)
        Me.TxtPartyGroupId.TabIndex = 5825
        Me.TxtPartyGroupId.Tag = "GroupId"
        Me.TxtPartyGroupId.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(637, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 12)
        Me.Label10.TabIndex = 5826
        Me.Label10.Text = "Party GroupId"
        Me.Label10.Visible = False
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Image = CType(resources.GetObject("BtnClear.Image"), System.Drawing.Image)
        Me.BtnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(760, 213)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(60, 24)
        Me.BtnClear.TabIndex = 80
        Me.BtnClear.Text = "C&lear"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BtnClear, "Clear - (Alt+L)")
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 596)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 2)
        Me.Label34.TabIndex = 5824
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(54, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 12)
        Me.Label11.TabIndex = 5819
        Me.Label11.Text = "Barcode:"
        '
        'TxtDP
        '
        Me.TxtDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDP.Enabled = False
        Me.TxtDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDP.Location = New System.Drawing.Point(604, 175)
        Me.TxtDP.MaxLength = 10
        Me.TxtDP.MyText = Nothing
        Me.TxtDP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.Name = "TxtDP"
        Me.TxtDP.SecurityCode = Nothing
        Me.TxtDP.Size = New System.Drawing.Size(93, 22)
        Me.TxtDP.TabIndex = 31
        Me.TxtDP.Tag = "DP"
        '
        'TxtBarcode
        '
        Me.TxtBarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBarcode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBarcode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBarcode.EnterColor = System.Drawing.Color.Empty
        Me.TxtBarcode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBarcode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBarcode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Location = New System.Drawing.Point(139, 149)
        Me.TxtBarcode.MaxLength = 100
        Me.TxtBarcode.MyText = Nothing
        Me.TxtBarcode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.SecurityCode = Nothing
        Me.TxtBarcode.Size = New System.Drawing.Size(95, 22)
        Me.TxtBarcode.TabIndex = 23
        Me.TxtBarcode.Tag = "ProductName"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(576, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 12)
        Me.Label8.TabIndex = 5759
        Me.Label8.Text = "DP:"
        Me.ToolTip1.SetToolTip(Me.Label8, "Distributor Price")
        '
        'TxtBillNo
        '
        Me.TxtBillNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBillNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBillNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBillNo.Enabled = False
        Me.TxtBillNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtBillNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBillNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBillNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtBillNo.Location = New System.Drawing.Point(714, 60)
        Me.TxtBillNo.MyText = Nothing
        Me.TxtBillNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBillNo.Name = "TxtBillNo"
        Me.TxtBillNo.SecurityCode = Nothing
        Me.TxtBillNo.Size = New System.Drawing.Size(84, 22)
        Me.TxtBillNo.TabIndex = 12
        Me.TxtBillNo.Tag = "PartyCode"
        Me.TxtBillNo.Visible = False
        '
        'TxtMRP
        '
        Me.TxtMRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtMRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMRP.Enabled = False
        Me.TxtMRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtMRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtMRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtMRP.Location = New System.Drawing.Point(942, 167)
        Me.TxtMRP.MaxLength = 10
        Me.TxtMRP.MyText = Nothing
        Me.TxtMRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.SecurityCode = Nothing
        Me.TxtMRP.Size = New System.Drawing.Size(ClmNo_HSNCode, 22)
        Me.TxtMRP.TabIndex = 29
        Me.TxtMRP.Tag = "MRP"
        Me.TxtMRP.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(910, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 12)
        Me.Label1.TabIndex = 5757
        Me.Label1.Text = "MRP:"
        Me.Label1.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(637, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(ClmNo_IGSTAmt, 12)
        Me.Label32.TabIndex = 5818
        Me.Label32.Text = "Bill No.:"
        Me.Label32.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(170, 516)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 5814
        Me.Label31.Text = "Total Qty"
        '
        'TxtTotalQty
        '
        Me.TxtTotalQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTotalQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalQty.Enabled = False
        Me.TxtTotalQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalQty.Location = New System.Drawing.Point(164, 531)
        Me.TxtTotalQty.MaxLength = 1000
        Me.TxtTotalQty.MyText = Nothing
        Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.Name = "TxtTotalQty"
        Me.TxtTotalQty.SecurityCode = Nothing
        Me.TxtTotalQty.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalQty.TabIndex = 5813
        Me.TxtTotalQty.Tag = "Barcode"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(18, 553)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(105, 16)
        Me.Label29.TabIndex = 5810
        Me.Label29.Text = "NET PAYABLE"
        Me.ToolTip1.SetToolTip(Me.Label29, "Net Payable Amount")
        '
        'TxtNetPayable
        '
        Me.TxtNetPayable.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtNetPayable.Enabled = False
        Me.TxtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Location = New System.Drawing.Point(31, 572)
        Me.TxtNetPayable.MaxLength = 1000
        Me.TxtNetPayable.MyText = Nothing
        Me.TxtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Name = "TxtNetPayable"
        Me.TxtNetPayable.SecurityCode = Nothing
        Me.TxtNetPayable.Size = New System.Drawing.Size(83, 22)
        Me.TxtNetPayable.TabIndex = 5809
        Me.TxtNetPayable.Tag = "Barcode"
        Me.TxtNetPayable.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(690, 516)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 12)
        Me.Label27.TabIndex = 5806
        Me.Label27.Text = "Total Amount"
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmount.Enabled = False
        Me.TxtTotalAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalAmount.Location = New System.Drawing.Point(690, 531)
        Me.TxtTotalAmount.MaxLength = 1000
        Me.TxtTotalAmount.MyText = Nothing
        Me.TxtTotalAmount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.SecurityCode = Nothing
        Me.TxtTotalAmount.Size = New System.Drawing.Size(83, 22)
        Me.TxtTotalAmount.TabIndex = 5805
        Me.TxtTotalAmount.Tag = "Barcode"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(646, 516)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 12)
        Me.Label26.TabIndex = 5804
        Me.Label26.Text = "Rnd Off"
        Me.ToolTip1.SetToolTip(Me.Label26, "Round Off")
        '
        'TxtRndOff
        '
        Me.TxtRndOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRndOff.Enabled = False
        Me.TxtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.TxtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRndOff.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRndOff.Location = New System.Drawing.Point(646, 531)
        Me.TxtRndOff.MaxLength = 1000
        Me.TxtRndOff.MyText = Nothing
        Me.TxtRndOff.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.Name = "TxtRndOff"
        Me.TxtRndOff.SecurityCode = Nothing
        Me.TxtRndOff.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 22)
        Me.TxtRndOff.TabIndex = 5803
        Me.TxtRndOff.Tag = "Barcode"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(325, 516)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 12)
        Me.Label22.TabIndex = 5800
        Me.Label22.Text = "Trade Disc.(-)"
        '
        'TxtTradeDisc
        '
        Me.TxtTradeDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTradeDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTradeDisc.Enabled = False
        Me.TxtTradeDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTradeDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTradeDisc.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTradeDisc.Location = New System.Drawing.Point(324, 531)
        Me.TxtTradeDisc.MaxLength = 1000
        Me.TxtTradeDisc.MyText = Nothing
        Me.TxtTradeDisc.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.Name = "TxtTradeDisc"
        Me.TxtTradeDisc.SecurityCode = Nothing
        Me.TxtTradeDisc.Size = New System.Drawing.Size(76, 22)
        Me.TxtTradeDisc.TabIndex = 5799
        Me.TxtTradeDisc.Tag = "Barcode"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(244, 516)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 12)
        Me.Label21.TabIndex = 5798
        Me.Label21.Text = "Amount"
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAmount.Enabled = False
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmount.Location = New System.Drawing.Point(242, 531)
        Me.TxtAmount.MaxLength = 1000
        Me.TxtAmount.MyText = Nothing
        Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.SecurityCode = Nothing
        Me.TxtAmount.Size = New System.Drawing.Size(83, 22)
        Me.TxtAmount.TabIndex = 5797
        Me.TxtAmount.Tag = "Barcode"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(702, 179)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(ClmNo_IsKit, 12)
        Me.Label16.TabIndex = 5791
        Me.Label16.Text = "Amt.:"
        '
        'TxtAmt
        '
        Me.TxtAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAmt.Enabled = False
        Me.TxtAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmt.Location = New System.Drawing.Point(743, 174)
        Me.TxtAmt.MaxLength = 1000
        Me.TxtAmt.MyText = Nothing
        Me.TxtAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.SecurityCode = Nothing
        Me.TxtAmt.Size = New System.Drawing.Size(91, 22)
        Me.TxtAmt.TabIndex = ClmNo_CGST
        Me.TxtAmt.Tag = "Barcode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(404, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 5789
        Me.Label6.Text = "Disc. Amt.:"
        '
        'TxtDiscAmt
        '
        Me.TxtDiscAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscAmt.Enabled = False
        Me.TxtDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscAmt.Location = New System.Drawing.Point(472, 175)
        Me.TxtDiscAmt.MaxLength = 1000
        Me.TxtDiscAmt.MyText = Nothing
        Me.TxtDiscAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.Name = "TxtDiscAmt"
        Me.TxtDiscAmt.SecurityCode = Nothing
        Me.TxtDiscAmt.Size = New System.Drawing.Size(93, 22)
        Me.TxtDiscAmt.TabIndex = ClmNo_HSNCode
        Me.TxtDiscAmt.Tag = "Barcode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(240, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 12)
        Me.Label4.TabIndex = 5787
        Me.Label4.Text = "Disc. (%):"
        '
        'TxtDiscPer
        '
        Me.TxtDiscPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscPer.Enabled = False
        Me.TxtDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscPer.Location = New System.Drawing.Point(302, 175)
        Me.TxtDiscPer.MaxLength = 5
        Me.TxtDiscPer.MyText = "Discount"
        Me.TxtDiscPer.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.Name = "TxtDiscPer"
        Me.TxtDiscPer.SecurityCode = Nothing
        Me.TxtDiscPer.Size = New System.Drawing.Size(93, 22)
        Me.TxtDiscPer.TabIndex = ClmNo_CommssnOn
        Me.TxtDiscPer.Tag = "Barcode"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(706, 213)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(52, 24)
        Me.BtnAdd.TabIndex = 51
        Me.BtnAdd.Tag = "  &ADD"
        Me.BtnAdd.Text = "  &ADD"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BtnAdd, "ADD Product- (Alt+A)")
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(12, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 12)
        Me.Label15.TabIndex = 5785
        Me.Label15.Text = "PRODUCT DETAIL"
        '
        'LblPrdDltLine
        '
        Me.LblPrdDltLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrdDltLine.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrdDltLine.Location = New System.Drawing.Point(125, 134)
        Me.LblPrdDltLine.Name = "LblPrdDltLine"
        Me.LblPrdDltLine.Size = New System.Drawing.Size(627, 2)
        Me.LblPrdDltLine.TabIndex = 5784
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(835, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 12)
        Me.Label5.TabIndex = 5783
        Me.Label5.Text = "Bill Date:"
        Me.Label5.Visible = False
        '
        'DTPDate
        '
        Me.DTPDate.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.CustomFormat = "dd-MMM-yyy"
        Me.DTPDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(897, 133)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(130, 21)
        Me.DTPDate.TabIndex = ClmNo_Qty
        Me.DTPDate.Visible = False
        '
        'LblPartyNm
        '
        Me.LblPartyNm.AutoSize = True
        Me.LblPartyNm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPartyNm.Location = New System.Drawing.Point(ClmNo_IsCommssnAsTDisc, 63)
        Me.LblPartyNm.Name = "LblPartyNm"
        Me.LblPartyNm.Size = New System.Drawing.Size(49, 12)
        Me.LblPartyNm.TabIndex = 5777
        Me.LblPartyNm.Text = "ID No.: *"
        '
        'TxtPartyName
        '
        Me.TxtPartyName.AccessibleDescription = ""
        Me.TxtPartyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPartyName.Enabled = False
        Me.TxtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyName.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyName.Location = New System.Drawing.Point(124, 81)
        Me.TxtPartyName.MaxLength = 100
        Me.TxtPartyName.MyText = Nothing
        Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyName.Name = "TxtPartyName"
        Me.TxtPartyName.SecurityCode = Nothing
        Me.TxtPartyName.Size = New System.Drawing.Size(413, 22)
        Me.TxtPartyName.TabIndex = 15
        Me.TxtPartyName.Tag = ""
        '
        'LblRefNo
        '
        Me.LblRefNo.AutoSize = True
        Me.LblRefNo.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRefNo.Location = New System.Drawing.Point(ClmNo_IsCommssnAsTDisc, -7)
        Me.LblRefNo.Name = "LblRefNo"
        Me.LblRefNo.Size = New System.Drawing.Size(49, 12)
        Me.LblRefNo.TabIndex = 5772
        Me.LblRefNo.Text = "Ref. No.:"
        Me.LblRefNo.Visible = False
        '
        'TxtRefNo
        '
        Me.TxtRefNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Location = New System.Drawing.Point(124, -12)
        Me.TxtRefNo.MaxLength = 10
        Me.TxtRefNo.MyText = Nothing
        Me.TxtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.SecurityCode = Nothing
        Me.TxtRefNo.Size = New System.Drawing.Size(111, 22)
        Me.TxtRefNo.TabIndex = 11
        Me.TxtRefNo.Tag = "RefNo"
        Me.TxtRefNo.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(240, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 12)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Product :"
        '
        'TxtProdCode
        '
        Me.TxtProdCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtProdCode.Enabled = False
        Me.TxtProdCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtProdCode.Location = New System.Drawing.Point(774, 123)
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
        Me.Label2.Location = New System.Drawing.Point(693, 137)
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
        Me.CmbBarcode.Location = New System.Drawing.Point(837, 201)
        Me.CmbBarcode.Name = "CmbBarcode"
        Me.CmbBarcode.Size = New System.Drawing.Size(ClmNo_HSNCode, 21)
        Me.CmbBarcode.TabIndex = 33
        Me.CmbBarcode.Tag = "BType"
        Me.CmbBarcode.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(75, 177)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 12)
        Me.Label17.TabIndex = 5761
        Me.Label17.Text = "Qty:"
        '
        'TxtQty
        '
        Me.TxtQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtQty.Location = New System.Drawing.Point(124, 175)
        Me.TxtQty.MaxLength = 1000
        Me.TxtQty.MyText = Nothing
        Me.TxtQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.SecurityCode = Nothing
        Me.TxtQty.Size = New System.Drawing.Size(60, 22)
        Me.TxtQty.TabIndex = ClmNo_ProdTye
        Me.TxtQty.Tag = "Barcode"
        '
        'TxtPurRate
        '
        Me.TxtPurRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPurRate.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPurRate.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPurRate.Enabled = False
        Me.TxtPurRate.EnterColor = System.Drawing.Color.Empty
        Me.TxtPurRate.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPurRate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPurRate.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPurRate.Location = New System.Drawing.Point(705, 149)
        Me.TxtPurRate.MaxLength = 10
        Me.TxtPurRate.MyText = Nothing
        Me.TxtPurRate.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPurRate.Name = "TxtPurRate"
    End Sub

End Class
