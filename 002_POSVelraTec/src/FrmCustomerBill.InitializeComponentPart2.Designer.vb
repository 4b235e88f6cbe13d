Partial Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCustomerBill))
        '
        'LblCGSTAmt
        '
        Me.LblCGSTAmt.Location = New System.Drawing.Point(625, 492)
        Me.LblCGSTAmt.Name = "LblCGSTAmt"
        Me.LblCGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblCGSTAmt.TabIndex = 15197
        Me.LblCGSTAmt.Text = "CGST Amt(+)"
        '
        'TxtTotalCGSTAmt
        '
        Me.TxtTotalCGSTAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalCGSTAmt.Enabled = False
        Me.TxtTotalCGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalCGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCGSTAmt.Location = New System.Drawing.Point(635, 507)
        Me.TxtTotalCGSTAmt.MaxLength = 1000
        Me.TxtTotalCGSTAmt.MyText = Nothing
        Me.TxtTotalCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalCGSTAmt.Name = "TxtTotalCGSTAmt"
        Me.TxtTotalCGSTAmt.SecurityCode = Nothing
        Me.TxtTotalCGSTAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtTotalCGSTAmt.TabIndex = 15196
        Me.TxtTotalCGSTAmt.Tag = "Barcode"
        '
        'LblSGSTAmt
        '
        Me.LblSGSTAmt.AutoSize = True
        Me.LblSGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGSTAmt.Location = New System.Drawing.Point(702, 492)
        Me.LblSGSTAmt.Name = "LblSGSTAmt"
        Me.LblSGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblSGSTAmt.TabIndex = 15195
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
        '
        'TxtTotalTaxAmt
        '
        Me.TxtTotalTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalTaxAmt.Enabled = False
        Me.TxtTotalTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalTaxAmt.Location = New System.Drawing.Point(714, 507)
        Me.TxtTotalTaxAmt.MaxLength = 1000
        Me.TxtTotalTaxAmt.MyText = Nothing
        Me.TxtTotalTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Name = "TxtTotalTaxAmt"
        Me.TxtTotalTaxAmt.SecurityCode = Nothing
        Me.TxtTotalTaxAmt.Size = New System.Drawing.Size(76, 22)
        Me.TxtTotalTaxAmt.TabIndex = 15194
        Me.TxtTotalTaxAmt.Tag = "Barcode"
        '
        'ChkBxSMS
        '
        Me.ChkBxSMS.AutoSize = True
        Me.ChkBxSMS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxSMS.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxSMS.Location = New System.Drawing.Point(281, 14)
        Me.ChkBxSMS.Name = "ChkBxSMS"
        Me.ChkBxSMS.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxSMS.TabIndex = 10
        Me.ChkBxSMS.Text = "SEND SMS"
        Me.ChkBxSMS.UseVisualStyleBackColor = True
        '
        'LblTotalRecords
        '
        Me.LblTotalRecords.AutoSize = True
        Me.LblTotalRecords.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecords.Location = New System.Drawing.Point(740, 280)
        Me.LblTotalRecords.Name = "LblTotalRecords"
        Me.LblTotalRecords.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalRecords.TabIndex = 20005
        Me.LblTotalRecords.Text = "Total Records: 0"
        Me.LblTotalRecords.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(750, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 12)
        Me.Label13.TabIndex = 20006
        Me.Label13.Text = "Address:"
        '
        'TxtAddress
        '
        Me.TxtAddress.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAddress.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAddress.EnterColor = System.Drawing.Color.Empty
        Me.TxtAddress.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtAddress.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAddress.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAddress.Location = New System.Drawing.Point(830, 58)
        Me.TxtAddress.MaxLength = 200
        Me.TxtAddress.MyText = Nothing
        Me.TxtAddress.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.SecurityCode = Nothing
        Me.TxtAddress.Size = New System.Drawing.Size(190, 22)
        Me.TxtAddress.TabIndex = 20007
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(830, 81)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(190, 21)
        Me.CmbState.TabIndex = 20008
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(750, 85)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(60, 12)
        Me.Label40.TabIndex = 20009
        Me.Label40.Text = "State:"
        '
        'TxtRecvAmt
        '
        Me.TxtRecvAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRecvAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Location = New System.Drawing.Point(600, 551)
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
        Me.Label65.Location = New System.Drawing.Point(600, 576)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(124, 2)
        Me.Label65.TabIndex = 5962
        '
        'ChkBxBillOnDp
        '
        Me.ChkBxBillOnDp.AutoSize = True
        Me.ChkBxBillOnDp.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxBillOnDp.Location = New System.Drawing.Point(375, 14)
        Me.ChkBxBillOnDp.Name = "ChkBxBillOnDp"
        Me.ChkBxBillOnDp.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxBillOnDp.TabIndex = 20012
        Me.ChkBxBillOnDp.Text = "BILL ON DP"
        Me.ChkBxBillOnDp.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(340, 576)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(124, 3)
        Me.Label64.TabIndex = 5961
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
        Me.TxtProdName.Location = New System.Drawing.Point(288, 156)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(236, 22)
        Me.TxtProdName.TabIndex = 25
        Me.TxtProdName.Tag = "ProductName"
        '
        'LblRetToCust
        '
        Me.LblRetToCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetToCust.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetToCust.ForeColor = System.Drawing.Color.Red
        Me.LblRetToCust.Location = New System.Drawing.Point(730, 551)
        Me.LblRetToCust.Name = "LblRetToCust"
        Me.LblRetToCust.Size = New System.Drawing.Size(124, 25)
        Me.LblRetToCust.TabIndex = 5960
        Me.LblRetToCust.Text = "0.00"
        Me.LblRetToCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(750, 39)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 12)
        Me.Label43.TabIndex = 5948
        Me.Label43.Text = "Contact No.:"
        '
        'CmbBatchNo
        '
        Me.CmbBatchNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBatchNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbBatchNo.FormattingEnabled = True
        Me.CmbBatchNo.Location = New System.Drawing.Point(600, 156)
        Me.CmbBatchNo.Name = "CmbBatchNo"
        Me.CmbBatchNo.Size = New System.Drawing.Size(140, 21)
        Me.CmbBatchNo.TabIndex = 26
        Me.CmbBatchNo.Tag = "ChallanFor"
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
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(531, 161)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(60, 12)
        Me.Label81.TabIndex = 20019
        Me.Label81.Text = "Batch No.:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(730, 532)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 16)
        Me.Label51.TabIndex = 5959
        Me.Label51.Tag = "RETURN TO CUSOTMER"
        Me.Label51.Text = "CHANGE"
        Me.ToolTip1.SetToolTip(Me.Label51, "Return To Party")
        '
        'TxtSType
        '
        Me.TxtSType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtSType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphabatic
        Me.TxtSType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSType.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.Location = New System.Drawing.Point(110, 156)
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
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(71, 585)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 80
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalBV.Enabled = False
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalBV.Location = New System.Drawing.Point(882, 507)
        Me.TxtTotalBV.MaxLength = 1000
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(60, 22)
        Me.TxtTotalBV.TabIndex = 5839
        Me.TxtTotalBV.Tag = "Barcode"
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 24)
        Me.BtnSave.TabIndex = 75
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'LblTotalBV
        '
        Me.LblTotalBV.AutoSize = True
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(874, 492)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalBV.TabIndex = 5840
        Me.LblTotalBV.Text = "Total B.V."
        '
        'BtnReset
        '
        Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReset.Location = New System.Drawing.Point(141, 585)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(52, 24)
        Me.BtnReset.TabIndex = 85
        Me.BtnReset.Text = "&Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnReset, "Reset For New Record - (Alt+R)")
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
        'TxtCustCode
        '
        Me.TxtCustCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCustCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCustCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtCustCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCustCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCustCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCustCode.Location = New System.Drawing.Point(830, 12)
        Me.TxtCustCode.MaxLength = 20
        Me.TxtCustCode.MyText = Nothing
        Me.TxtCustCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCustCode.Name = "TxtCustCode"
        Me.TxtCustCode.SecurityCode = Nothing
        Me.TxtCustCode.Size = New System.Drawing.Size(150, 22)
        Me.TxtCustCode.TabIndex = 20032
        '
        'TxtContactNo
        '
        Me.TxtContactNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtContactNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtContactNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtContactNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtContactNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtContactNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtContactNo.Location = New System.Drawing.Point(830, 35)
        Me.TxtContactNo.MaxLength = 10
        Me.TxtContactNo.MyText = Nothing
        Me.TxtContactNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtContactNo.Name = "TxtContactNo"
        Me.TxtContactNo.SecurityCode = Nothing
        Me.TxtContactNo.Size = New System.Drawing.Size(150, 22)
        Me.TxtContactNo.TabIndex = 20033
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(750, 16)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(60, 12)
        Me.Label62.TabIndex = 20034
        Me.Label62.Text = "Cust. Code:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(5, 140)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 12)
        Me.Label56.TabIndex = 20035
        Me.Label56.Text = "Ship To"
        Me.Label56.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(530, 62)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 12)
        Me.Label61.TabIndex = 20036
        Me.Label61.Text = "Cust. Type:"
        Me.Label61.Visible = False
        '
        'CmbType
        '
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Location = New System.Drawing.Point(111, 12)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(141, 21)
        Me.CmbType.TabIndex = 20037
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyCode.Location = New System.Drawing.Point(111, 57)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(141, 22)
        Me.TxtPartyCode.TabIndex = 20
        Me.TxtPartyCode.Tag = "PartyCode"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(188, 109)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 10)
        Me.Label37.TabIndex = 5835
        Me.Label37.Text = "PV:"
        Me.Label37.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label37, "P.V.")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(153, 109)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 10)
        Me.Label36.TabIndex = 5834
        Me.Label36.Text = "CV:"
        Me.Label36.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label36, "C.V.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(119, 109)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 10)
        Me.Label35.TabIndex = 5833
        Me.Label35.Text = "BV:"
        Me.Label35.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label35, "B.V.")
        '
        'TxtDCNo
        '
        Me.TxtDCNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDCNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDCNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtDCNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDCNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDCNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDCNo.Location = New System.Drawing.Point(830, 104)
        Me.TxtDCNo.MaxLength = 30
        Me.TxtDCNo.MyText = Nothing
        Me.TxtDCNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDCNo.Name = "TxtDCNo"
        Me.TxtDCNo.SecurityCode = Nothing
        Me.TxtDCNo.Size = New System.Drawing.Size(150, 22)
        Me.TxtDCNo.TabIndex = 20042
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(750, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 12)
        Me.Label14.TabIndex = 20043
        Me.Label14.Text = "D.C. No.:"
        '
        'LblRefName
        '
        Me.LblRefName.AutoSize = True
        Me.LblRefName.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRefName.Location = New System.Drawing.Point(281, 90)
        Me.LblRefName.Name = "LblRefName"
        Me.LblRefName.Size = New System.Drawing.Size(60, 12)
        Me.LblRefName.TabIndex = 20044
        Me.LblRefName.Text = "Ref. Name:"
        '
        'TxtRefName
        '
        Me.TxtRefName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRefName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRefName.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRefName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefName.Location = New System.Drawing.Point(354, 85)
        Me.TxtRefName.MaxLength = 100
        Me.TxtRefName.MyText = Nothing
        Me.TxtRefName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefName.Name = "TxtRefName"
        Me.TxtRefName.SecurityCode = Nothing
        Me.TxtRefName.Size = New System.Drawing.Size(144, 22)
        Me.TxtRefName.TabIndex = 20045
        '
        'LblRefId
        '
        Me.LblRefId.AutoSize = True
        Me.LblRefId.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRefId.Location = New System.Drawing.Point(25, 90)
        Me.LblRefId.Name = "LblRefId"
        Me.LblRefId.Size = New System.Drawing.Size(60, 12)
        Me.LblRefId.TabIndex = 20046
        Me.LblRefId.Text = "Ref. ID No.:"
        '
        'TxtRefIDNo
        '
        Me.TxtRefIDNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRefIDNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRefIDNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefIDNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRefIDNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefIDNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefIDNo.Location = New System.Drawing.Point(111, 85)
        Me.TxtRefIDNo.MaxLength = 20
        Me.TxtRefIDNo.MyText = Nothing
        Me.TxtRefIDNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefIDNo.Name = "TxtRefIDNo"
        Me.TxtRefIDNo.SecurityCode = Nothing
        Me.TxtRefIDNo.Size = New System.Drawing.Size(141, 22)
        Me.TxtRefIDNo.TabIndex = 20047
        '
        'LblCustType
        '
        Me.LblCustType.AutoSize = True
        Me.LblCustType.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustType.Location = New System.Drawing.Point(25, 16)
        Me.LblCustType.Name = "LblCustType"
        Me.LblCustType.Size = New System.Drawing.Size(60, 12)
        Me.LblCustType.TabIndex = 20048
        Me.LblCustType.Text = "Customer Type:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label55.Location = New System.Drawing.Point(600, 532)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(126, 16)
        Me.Label55.TabIndex = 5957
        Me.Label55.Tag = "Recv. Amount"
        Me.Label55.Text = "CASH TENDERED"
        Me.ToolTip1.SetToolTip(Me.Label55, "Cash Receive From Party")
        '
        'LblNetPayable
        '
        Me.LblNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNetPayable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNetPayable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblNetPayable.Location = New System.Drawing.Point(340, 551)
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
        Me.TxtCashAmt.Location = New System.Drawing.Point(152, 545)
        Me.TxtCashAmt.MaxLength = 1000
        Me.TxtCashAmt.MyText = Nothing
        Me.TxtCashAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.Name = "TxtCashAmt"
        Me.TxtCashAmt.SecurityCode = Nothing
        Me.TxtCashAmt.Size = New System.Drawing.Size(83, 22)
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
        Me.PnlPayMode.Controls.Add(Me.TxtSCard)
        Me.PnlPayMode.Controls.Add(Me.Label63)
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
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(222, 156)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 12)
        Me.Label54.TabIndex = 5886
        Me.Label54.Text = "Narration"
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
        'TxtSCard
        '
        Me.TxtSCard.AccessibleName = "W"
        Me.TxtSCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSCard.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtSCard.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSCard.EnterColor = System.Drawing.Color.Empty
        Me.TxtSCard.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSCard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSCard.LeaveColor = System.Drawing.Color.Empty
        Me.TxtSCard.Location = New System.Drawing.Point(711, 85)
        Me.TxtSCard.MaxLength = 10
        Me.TxtSCard.MyText = Nothing
        Me.TxtSCard.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSCard.Name = "TxtSCard"
        Me.TxtSCard.SecurityCode = Nothing
        Me.TxtSCard.Size = New System.Drawing.Size(127, 22)
        Me.TxtSCard.TabIndex = 5929
        Me.TxtSCard.Tag = ""
        Me.TxtSCard.Visible = False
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
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(400, 90)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(60, 12)
        Me.Label63.TabIndex = 20060
        Me.Label63.Text = "Card Type"
    End Sub

End Class
