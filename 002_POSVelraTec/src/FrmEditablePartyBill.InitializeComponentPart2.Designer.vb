Partial Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'TxtIGSTPer
        '
        Me.TxtIGSTPer.BackColor = System.Drawing.Color.White
        Me.TxtIGSTPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIGSTPer.Enabled = False
        Me.TxtIGSTPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIGSTPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTPer.Location = New System.Drawing.Point(369, 212)
        Me.TxtIGSTPer.MaxLength = 1000
        Me.TxtIGSTPer.MyText = Nothing
        Me.TxtIGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.Name = "TxtIGSTPer"
        Me.TxtIGSTPer.SecurityCode = Nothing
        Me.TxtIGSTPer.Size = New System.Drawing.Size(49, 22)
        Me.TxtIGSTPer.TabIndex = 15192
        Me.TxtIGSTPer.Tag = "Barcode"
        Me.TxtIGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblIGST
        '
        Me.LblIGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblIGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblIGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblIGST.Location = New System.Drawing.Point(368, 198)
        Me.LblIGST.Name = "LblIGST"
        Me.LblIGST.Size = New System.Drawing.Size(134, 38)
        Me.LblIGST.TabIndex = 15202
        Me.LblIGST.Text = "IGST"
        Me.LblIGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTaxAmt
        '
        Me.TxtTaxAmt.BackColor = System.Drawing.Color.White
        Me.TxtTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxAmt.Enabled = False
        Me.TxtTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxAmt.Location = New System.Drawing.Point(285, 212)
        Me.TxtTaxAmt.MaxLength = 1000
        Me.TxtTaxAmt.MyText = Nothing
        Me.TxtTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.Name = "TxtTaxAmt"
        Me.TxtTaxAmt.SecurityCode = Nothing
        Me.TxtTaxAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtTaxAmt.TabIndex = 15193
        Me.TxtTaxAmt.Tag = "Barcode"
        Me.TxtTaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTaxPer
        '
        Me.TxtTaxPer.BackColor = System.Drawing.Color.White
        Me.TxtTaxPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxPer.Enabled = False
        Me.TxtTaxPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxPer.Location = New System.Drawing.Point(238, 212)
        Me.TxtTaxPer.MaxLength = 1000
        Me.TxtTaxPer.MyText = Nothing
        Me.TxtTaxPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.Name = "TxtTaxPer"
        Me.TxtTaxPer.SecurityCode = Nothing
        Me.TxtTaxPer.Size = New System.Drawing.Size(47, 22)
        Me.TxtTaxPer.TabIndex = 15197
        Me.TxtTaxPer.Tag = "Barcode"
        Me.TxtTaxPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblSGST
        '
        Me.LblSGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblSGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblSGST.Location = New System.Drawing.Point(237, 198)
        Me.LblSGST.Name = "LblSGST"
        Me.LblSGST.Size = New System.Drawing.Size(132, 38)
        Me.LblSGST.TabIndex = 15200
        Me.LblSGST.Text = "SGST/UGST"
        Me.LblSGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtUOM
        '
        Me.TxtUOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtUOM.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUOM.Enabled = False
        Me.TxtUOM.EnterColor = System.Drawing.Color.Empty
        Me.TxtUOM.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUOM.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUOM.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.Location = New System.Drawing.Point(791, 102)
        Me.TxtUOM.MaxLength = 100
        Me.TxtUOM.MyText = Nothing
        Me.TxtUOM.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUOM.Name = "TxtUOM"
        Me.TxtUOM.SecurityCode = Nothing
        Me.TxtUOM.Size = New System.Drawing.Size(70, 22)
        Me.TxtUOM.TabIndex = 15204
        Me.TxtUOM.Tag = "UOM"
        Me.TxtUOM.Visible = False
        '
        'TxtHSNCode
        '
        Me.TxtHSNCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtHSNCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtHSNCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtHSNCode.Enabled = False
        Me.TxtHSNCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtHSNCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtHSNCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.Location = New System.Drawing.Point(791, 85)
        Me.TxtHSNCode.MaxLength = 100
        Me.TxtHSNCode.MyText = Nothing
        Me.TxtHSNCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.Name = "TxtHSNCode"
        Me.TxtHSNCode.SecurityCode = Nothing
        Me.TxtHSNCode.Size = New System.Drawing.Size(70, 22)
        Me.TxtHSNCode.TabIndex = 5945
        Me.TxtHSNCode.Tag = "HSNCode"
        Me.TxtHSNCode.Visible = False
        '
        'LblTotalRecords
        '
        Me.LblTotalRecords.AutoSize = True
        Me.LblTotalRecords.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecords.Location = New System.Drawing.Point(740, 262)
        Me.LblTotalRecords.Name = "LblTotalRecords"
        Me.LblTotalRecords.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalRecords.TabIndex = 20005
        Me.LblTotalRecords.Text = "Total Records: 0"
        Me.LblTotalRecords.Visible = False
        '
        'TxtRecvAmt
        '
        Me.TxtRecvAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRecvAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Location = New System.Drawing.Point(342, 551)
        Me.TxtRecvAmt.MaxLength = 15
        Me.TxtRecvAmt.MyText = Nothing
        Me.TxtRecvAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Name = "TxtRecvAmt"
        Me.TxtRecvAmt.SecurityCode = Nothing
        Me.TxtRecvAmt.Size = New System.Drawing.Size(124, 25)
        Me.TxtRecvAmt.TabIndex = 20010
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(466, 576)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(124, 2)
        Me.Label65.TabIndex = 5962
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(342, 571)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(124, 3)
        Me.Label64.TabIndex = 5961
        '
        'LblRetToCust
        '
        Me.LblRetToCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetToCust.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetToCust.ForeColor = System.Drawing.Color.Red
        Me.LblRetToCust.Location = New System.Drawing.Point(467, 551)
        Me.LblRetToCust.Name = "LblRetToCust"
        Me.LblRetToCust.Size = New System.Drawing.Size(124, 25)
        Me.LblRetToCust.TabIndex = 5960
        Me.LblRetToCust.Text = "0.00"
        Me.LblRetToCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(495, 532)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 16)
        Me.Label51.TabIndex = 5959
        Me.Label51.Tag = "RETURN TO CUSOTMER"
        Me.Label51.Text = "CHANGE"
        Me.ToolTip1.SetToolTip(Me.Label51, "Return To Party")
        '
        'BisplTextBox1
        '
        Me.BisplTextBox1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BisplTextBox1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.BisplTextBox1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.BisplTextBox1.Enabled = False
        Me.BisplTextBox1.EnterColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.BisplTextBox1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.BisplTextBox1.LeaveColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.Location = New System.Drawing.Point(490, 556)
        Me.BisplTextBox1.MaxLength = 1000
        Me.BisplTextBox1.MyText = Nothing
        Me.BisplTextBox1.MyTextBoxColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.Name = "BisplTextBox1"
        Me.BisplTextBox1.SecurityCode = Nothing
        Me.BisplTextBox1.Size = New System.Drawing.Size(83, 22)
        Me.BisplTextBox1.TabIndex = 5958
        Me.BisplTextBox1.Tag = "CashDiscPer"
        Me.BisplTextBox1.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label55.Location = New System.Drawing.Point(342, 532)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(126, 16)
        Me.Label55.TabIndex = 5957
        Me.Label55.Tag = "Recv. Amount"
        Me.Label55.Text = "CASH TENDERED"
        Me.ToolTip1.SetToolTip(Me.Label55, "Cash Receive From Party")
        '
        'TxtProdName
        '
        Me.TxtProdName.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProdName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtProdName.Enabled = False
        Me.TxtProdName.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtProdName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdName.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtProdName.Location = New System.Drawing.Point(288, 146)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(236, 22)
        Me.TxtProdName.TabIndex = 25
        Me.TxtProdName.Tag = "ProductName"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(408, 470)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 12)
        Me.Label49.TabIndex = 5955
        Me.Label49.Text = "Courier:"
        '
        'CmbCourier
        '
        Me.CmbCourier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCourier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCourier.FormattingEnabled = True
        Me.CmbCourier.Location = New System.Drawing.Point(458, 466)
        Me.CmbCourier.Name = "CmbCourier"
        Me.CmbCourier.Size = New System.Drawing.Size(202, 21)
        Me.CmbCourier.TabIndex = 66
        Me.CmbCourier.Tag = "BillType"
        '
        'TxtPartyName
        '
        Me.TxtPartyName.AccessibleDescription = ""
        Me.TxtPartyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPartyName.Location = New System.Drawing.Point(111, 61)
        Me.TxtPartyName.MaxLength = 100
        Me.TxtPartyName.MyText = Nothing
        Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyName.Name = "TxtPartyName"
        Me.TxtPartyName.SecurityCode = Nothing
        Me.TxtPartyName.Size = New System.Drawing.Size(413, 22)
        Me.TxtPartyName.TabIndex = 15
        Me.TxtPartyName.Tag = "PartyName"
        '
        'LblPartyWBal
        '
        Me.LblPartyWBal.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblPartyWBal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblPartyWBal.Location = New System.Drawing.Point(850, 36)
        Me.LblPartyWBal.Name = "LblPartyWBal"
        Me.LblPartyWBal.Size = New System.Drawing.Size(124, 34)
        Me.LblPartyWBal.TabIndex = 5952
        Me.LblPartyWBal.Text = "Party Wallet Balance"
        Me.LblPartyWBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbBatchNo
        '
        Me.CmbBatchNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBatchNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbBatchNo.FormattingEnabled = True
        Me.CmbBatchNo.Location = New System.Drawing.Point(590, 146)
        Me.CmbBatchNo.Name = "CmbBatchNo"
        Me.CmbBatchNo.Size = New System.Drawing.Size(140, 21)
        Me.CmbBatchNo.TabIndex = 26
        Me.CmbBatchNo.Tag = "ChallanFor"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(531, 151)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(57, 12)
        Me.Label61.TabIndex = 5951
        Me.Label61.Text = "Batch No.:"
        '
        'LblTotalPV
        '
        Me.LblTotalPV.AutoSize = True
        Me.LblTotalPV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalPV.Location = New System.Drawing.Point(128, 492)
        Me.LblTotalPV.Name = "LblTotalPV"
        Me.LblTotalPV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalPV.TabIndex = 5844
        Me.LblTotalPV.Text = "Total P.V."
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
        Me.TxtTotalPV.Location = New System.Drawing.Point(126, 507)
        Me.TxtTotalPV.MaxLength = 1000
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(55, 22)
        Me.TxtTotalPV.TabIndex = 5843
        Me.TxtTotalPV.Tag = "Barcode"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(531, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 12)
        Me.Label43.TabIndex = 5948
        Me.Label43.Text = "Mobile No.:"
        '
        'LblTotalVDisc
        '
        Me.LblTotalVDisc.AutoSize = True
        Me.LblTotalVDisc.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalVDisc.Location = New System.Drawing.Point(195, 582)
        Me.LblTotalVDisc.Name = "LblTotalVDisc"
        Me.LblTotalVDisc.Size = New System.Drawing.Size(67, 12)
        Me.LblTotalVDisc.TabIndex = 5861
        Me.LblTotalVDisc.Text = "Total V.Disc."
        Me.LblTotalVDisc.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(581, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 10)
        Me.Label42.TabIndex = 5936
        Me.Label42.Text = "CmmssnOn"
        Me.Label42.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label42, "Commission On Amount/Per(%)")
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
        Me.TxtTotalVDiscount.Location = New System.Drawing.Point(196, 596)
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
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(185, 492)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 5814
        Me.Label31.Text = "Total Qty"
        '
        'TxtMobileNo
        '
        Me.TxtMobileNo.AccessibleDescription = ""
        Me.TxtMobileNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMobileNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMobileNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtMobileNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtMobileNo.Enabled = False
        Me.TxtMobileNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtMobileNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtMobileNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMobileNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtMobileNo.Location = New System.Drawing.Point(594, 86)
        Me.TxtMobileNo.MaxLength = 100
        Me.TxtMobileNo.MyText = Nothing
        Me.TxtMobileNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMobileNo.Name = "TxtMobileNo"
        Me.TxtMobileNo.SecurityCode = Nothing
        Me.TxtMobileNo.Size = New System.Drawing.Size(114, 22)
        Me.TxtMobileNo.TabIndex = 5947
        Me.TxtMobileNo.Tag = "MobileNo"
        '
        'TxtTotalQty
        '
        Me.TxtTotalQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTotalQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalQty.Enabled = False
        Me.TxtTotalQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalQty.Location = New System.Drawing.Point(182, 507)
        Me.TxtTotalQty.MaxLength = 1000
        Me.TxtTotalQty.MyText = Nothing
        Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.Name = "TxtTotalQty"
        Me.TxtTotalQty.SecurityCode = Nothing
        Me.TxtTotalQty.Size = New System.Drawing.Size(56, 22)
        Me.TxtTotalQty.TabIndex = 5813
        Me.TxtTotalQty.Tag = "Barcode"
        '
        'ChkBxSMS
        '
        Me.ChkBxSMS.AutoSize = True
        Me.ChkBxSMS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxSMS.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxSMS.Location = New System.Drawing.Point(835, 13)
        Me.ChkBxSMS.Name = "ChkBxSMS"
        Me.ChkBxSMS.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxSMS.TabIndex = 10
        Me.ChkBxSMS.Text = "SEND SMS"
        Me.ChkBxSMS.UseVisualStyleBackColor = True
        '
        'TxtCommssnOn
        '
        Me.TxtCommssnOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCommssnOn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCommssnOn.Enabled = False
        Me.TxtCommssnOn.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCommssnOn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnOn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.Location = New System.Drawing.Point(586, 114)
        Me.TxtCommssnOn.MyText = Nothing
        Me.TxtCommssnOn.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCommssnOn.Name = "TxtCommssnOn"
        Me.TxtCommssnOn.SecurityCode = Nothing
        Me.TxtCommssnOn.Size = New System.Drawing.Size(31, 22)
        Me.TxtCommssnOn.TabIndex = 5935
        Me.TxtCommssnOn.Tag = "ProdId"
        Me.TxtCommssnOn.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(551, 109)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(79, 10)
        Me.Label41.TabIndex = 5934
        Me.Label41.Text = "CmmssnAsTDisc"
        Me.Label41.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label41, "R.P.")
        '
        'TxtCmmssnAsTDisc
        '
        Me.TxtCmmssnAsTDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCmmssnAsTDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCmmssnAsTDisc.Enabled = False
        Me.TxtCmmssnAsTDisc.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCmmssnAsTDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCmmssnAsTDisc.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.Location = New System.Drawing.Point(556, 114)
        Me.TxtCmmssnAsTDisc.MyText = Nothing
        Me.TxtCmmssnAsTDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCmmssnAsTDisc.Name = "TxtCmmssnAsTDisc"
        Me.TxtCmmssnAsTDisc.SecurityCode = Nothing
        Me.TxtCmmssnAsTDisc.Size = New System.Drawing.Size(31, 22)
        Me.TxtCmmssnAsTDisc.TabIndex = 5933
        Me.TxtCmmssnAsTDisc.Tag = "ProdId"
        Me.TxtCmmssnAsTDisc.Visible = False
        Me.ToolTip1.SetToolTip(Me.TxtCmmssnAsTDisc, "Is Treate Commission as Trade Discount")
        '
        'LblCommssnRecvdAmt
        '
        Me.LblCommssnRecvdAmt.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCommssnRecvdAmt.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCommssnRecvdAmt.Location = New System.Drawing.Point(746, 470)
        Me.LblCommssnRecvdAmt.Name = "LblCommssnRecvdAmt"
        Me.LblCommssnRecvdAmt.Size = New System.Drawing.Size(125, 22)
        Me.LblCommssnRecvdAmt.TabIndex = 5932
        Me.LblCommssnRecvdAmt.Text = "0"
        Me.LblCommssnRecvdAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkLblPayMode
        '
        Me.LnkLblPayMode.AutoSize = True
        Me.LnkLblPayMode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblPayMode.Location = New System.Drawing.Point(670, 470)
        Me.LnkLblPayMode.Name = "LnkLblPayMode"
        Me.LnkLblPayMode.Size = New System.Drawing.Size(60, 12)
        Me.LnkLblPayMode.TabIndex = 5929
        Me.LnkLblPayMode.TabStop = True
        Me.LnkLblPayMode.Tag = "PAYMODE"
        Me.LnkLblPayMode.Text = "PAYMODE"
        '
        'LblCommssnRecvd
        '
        Me.LblCommssnRecvd.AutoSize = True
        Me.LblCommssnRecvd.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCommssnRecvd.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCommssnRecvd.Location = New System.Drawing.Point(748, 455)
        Me.LblCommssnRecvd.Name = "LblCommssnRecvd"
        Me.LblCommssnRecvd.Size = New System.Drawing.Size(118, 13)
        Me.LblCommssnRecvd.TabIndex = 5930
        Me.LblCommssnRecvd.Text = "COMMSSN. RECVD"
        Me.ToolTip1.SetToolTip(Me.LblCommssnRecvd, "Commission Received on Sale")
        '
        'LblTotalFPoint
        '
        Me.LblTotalFPoint.AutoSize = True
        Me.LblTotalFPoint.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalFPoint.Location = New System.Drawing.Point(426, 581)
        Me.LblTotalFPoint.Name = "LblTotalFPoint"
        Me.LblTotalFPoint.Size = New System.Drawing.Size(70, 12)
        Me.LblTotalFPoint.TabIndex = 5857
        Me.LblTotalFPoint.Text = "Total F.Point"
        Me.LblTotalFPoint.Visible = False
        '
        'CmbBillType
        '
        Me.CmbBillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBillType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBillType.FormattingEnabled = True
        Me.CmbBillType.Location = New System.Drawing.Point(780, 86)
        Me.CmbBillType.Name = "CmbBillType"
        Me.CmbBillType.Size = New System.Drawing.Size(130, 21)
        Me.CmbBillType.TabIndex = 11
        Me.CmbBillType.Tag = "BillType"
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
        Me.TxtTotalCV.Location = New System.Drawing.Point(273, 596)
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
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(720, 91)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 12)
        Me.Label40.TabIndex = 5888
        Me.Label40.Text = "Bill Type:"
        '
        'LblTotalCV
        '
        Me.LblTotalCV.AutoSize = True
        Me.LblTotalCV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalCV.Location = New System.Drawing.Point(275, 581)
        Me.LblTotalCV.Name = "LblTotalCV"
        Me.LblTotalCV.Size = New System.Drawing.Size(53, 12)
        Me.LblTotalCV.TabIndex = 5842
        Me.LblTotalCV.Text = "Total C.V."
        Me.LblTotalCV.Visible = False
        '
        'TxtFormSTN
        '
        Me.TxtFormSTN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFormSTN.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtFormSTN.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFormSTN.EnterColor = System.Drawing.Color.Empty
        Me.TxtFormSTN.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFormSTN.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFormSTN.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFormSTN.Location = New System.Drawing.Point(714, 95)
        Me.TxtFormSTN.MaxLength = 10
        Me.TxtFormSTN.MyText = Nothing
        Me.TxtFormSTN.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFormSTN.Name = "TxtFormSTN"
        Me.TxtFormSTN.SecurityCode = Nothing
        Me.TxtFormSTN.Size = New System.Drawing.Size(108, 22)
        Me.TxtFormSTN.TabIndex = 20
        Me.TxtFormSTN.Tag = ""
        Me.TxtFormSTN.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(712, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 5886
        Me.Label8.Text = "Form No.:"
        Me.Label8.Visible = False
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
        Me.TxtTotalFPoint.Location = New System.Drawing.Point(426, 596)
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
        'LblNetPayable
        '
        Me.LblNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNetPayable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNetPayable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblNetPayable.Location = New System.Drawing.Point(217, 551)
        Me.LblNetPayable.Name = "LblNetPayable"
        Me.LblNetPayable.Size = New System.Drawing.Size(126, 25)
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
        Me.TxtCashAmt.Location = New System.Drawing.Point(143, 551)
        Me.TxtCashAmt.MaxLength = 1000
        Me.TxtCashAmt.MyText = Nothing
        Me.TxtCashAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.Name = "TxtCashAmt"
        Me.TxtCashAmt.SecurityCode = Nothing
        Me.TxtCashAmt.Size = New System.Drawing.Size(73, 22)
        Me.TxtCashAmt.TabIndex = 5885
        Me.TxtCashAmt.Tag = "Barcode"
        '
        'PnlPayMode
        '
        Me.PnlPayMode.Controls.Add(Me.CmbCard)
        Me.PnlPayMode.Controls.Add(Me.LblTotalPay)
        Me.PnlPayMode.Controls.Add(Me.LblActvBankName)
        Me.PnlPayMode.Controls.Add(Me.LnkLblHide)
        Me.PnlPayMode.Controls.Add(Me.TxtNarration)
        Me.PnlPayMode.Controls.Add(Me.Label54)
        Me.PnlPayMode.Controls.Add(Me.DTPDD)
        Me.PnlPayMode.Controls.Add(Me.DTPChq)
        Me.PnlPayMode.Controls.Add(Me.Label80)
        Me.PnlPayMode.Controls.Add(Me.Label79)
        Me.PnlPayMode.Controls.Add(Me.CmbDDBank)
        Me.PnlPayMode.Controls.Add(Me.CmbChqBank)
        Me.PnlPayMode.Controls.Add(Me.Label78)
        Me.PnlPayMode.Controls.Add(Me.Label77)
        Me.PnlPayMode.Controls.Add(Me.TxtDDNo)
        Me.PnlPayMode.Controls.Add(Me.Label76)
        Me.PnlPayMode.Controls.Add(Me.TxtDrCrCardNo)
        Me.PnlPayMode.Controls.Add(Me.Label75)
        Me.PnlPayMode.Controls.Add(Me.TxtVRemDisc)
        Me.PnlPayMode.Controls.Add(Me.TxtVUsedDisc)
        Me.PnlPayMode.Controls.Add(Me.Label74)
        Me.PnlPayMode.Controls.Add(Me.Label73)
        Me.PnlPayMode.Controls.Add(Me.TxtVTtlDisc)
        Me.PnlPayMode.Controls.Add(Me.Label72)
        Me.PnlPayMode.Controls.Add(Me.TxtWRemBal)
        Me.PnlPayMode.Controls.Add(Me.Label71)
        Me.PnlPayMode.Controls.Add(Me.TxtWAvailBal)
        Me.PnlPayMode.Controls.Add(Me.Label70)
        Me.PnlPayMode.Controls.Add(Me.TxtChqNo)
        Me.PnlPayMode.Controls.Add(Me.Label69)
        Me.PnlPayMode.Controls.Add(Me.TxtIFSCCode)
        Me.PnlPayMode.Controls.Add(Me.TxtAcNo)
        Me.PnlPayMode.Controls.Add(Me.Label68)
        Me.PnlPayMode.Controls.Add(Me.Label67)
        Me.PnlPayMode.Controls.Add(Me.TxtCreditAmt)
        Me.PnlPayMode.Controls.Add(Me.TxtWalletAmt)
        Me.PnlPayMode.Controls.Add(Me.TxtVoucherAmt)
        Me.PnlPayMode.Controls.Add(Me.Label57)
        Me.PnlPayMode.Controls.Add(Me.TxtCrDrAmt)
        Me.PnlPayMode.Controls.Add(Me.TxtDDAmt)
        Me.PnlPayMode.Controls.Add(Me.TxtChqAmt)
        Me.PnlPayMode.Controls.Add(Me.TxtBankAmt)
        Me.PnlPayMode.Controls.Add(Me.CmbBank)
        Me.PnlPayMode.Controls.Add(Me.Label60)
        Me.PnlPayMode.Controls.Add(Me.Label59)
        Me.PnlPayMode.Controls.Add(Me.ChkBxWallet)
        Me.PnlPayMode.Controls.Add(Me.ChkBxVoucher)
        Me.PnlPayMode.Controls.Add(Me.ChkBxDrCrCard)
        Me.PnlPayMode.Controls.Add(Me.ChkBxCredit)
        Me.PnlPayMode.Controls.Add(Me.ChkBxDD)
        Me.PnlPayMode.Controls.Add(Me.ChkBxChq)
        Me.PnlPayMode.Controls.Add(Me.ChkBxBank)
        Me.PnlPayMode.Controls.Add(Me.Label14)
        Me.PnlPayMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPayMode.Location = New System.Drawing.Point(-1, 262)
        Me.PnlPayMode.Name = "PnlPayMode"
        Me.PnlPayMode.Size = New System.Drawing.Size(743, 194)
        Me.PnlPayMode.TabIndex = 1001
        '
        'TxtNarration
        '
        Me.TxtNarration.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtNarration.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtNarration.EnterColor = System.Drawing.Color.Empty
        Me.TxtNarration.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtNarration.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNarration.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNarration.Location = New System.Drawing.Point(286, 152)
        Me.TxtNarration.MaxLength = 1000
        Me.TxtNarration.MyText = Nothing
        Me.TxtNarration.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.SecurityCode = Nothing
        Me.TxtNarration.Size = New System.Drawing.Size(433, 22)
        Me.TxtNarration.TabIndex = 1059
        Me.TxtNarration.Tag = "Remarks.."
        '
        'LnkLblHide
        '
        Me.LnkLblHide.AutoSize = True
        Me.LnkLblHide.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblHide.Location = New System.Drawing.Point(691, 177)
        Me.LnkLblHide.Name = "LnkLblHide"
        Me.LnkLblHide.Size = New System.Drawing.Size(28, 12)
        Me.LnkLblHide.TabIndex = 5926
        Me.LnkLblHide.TabStop = True
        Me.LnkLblHide.Text = "Hide"
        '
        'LblActvBankName
        '
        Me.LblActvBankName.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblActvBankName.Location = New System.Drawing.Point(199, 1)
        Me.LblActvBankName.Name = "LblActvBankName"
        Me.LblActvBankName.Size = New System.Drawing.Size(520, 12)
        Me.LblActvBankName.TabIndex = 5927
        Me.LblActvBankName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalPay
        '
        Me.LblTotalPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalPay.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalPay.Location = New System.Drawing.Point(133, 173)
        Me.LblTotalPay.Name = "LblTotalPay"
        Me.LblTotalPay.Size = New System.Drawing.Size(82, 19)
        Me.LblTotalPay.TabIndex = 5928
        Me.LblTotalPay.Text = "0"
        Me.LblTotalPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblTotalPay, "Sum of Payment:")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(398, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 12)
        Me.Label14.TabIndex = 5929
        Me.Label14.Text = "Card Type"
        '
        'CmbCard
        '
        Me.CmbCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCard.FormattingEnabled = True
        Me.CmbCard.Location = New System.Drawing.Point(458, 86)
        Me.CmbCard.Name = "CmbCard"
        Me.CmbCard.Size = New System.Drawing.Size(86, 21)
        Me.CmbCard.TabIndex = 1034
        Me.CmbCard.Tag = ""
    End Sub

End Class
