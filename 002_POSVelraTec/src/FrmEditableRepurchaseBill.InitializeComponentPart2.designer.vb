Partial Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditableRepurchaseBill))
        '
        'Label72
        '
        Me.Label72.TabIndex = 5944
        Me.Label72.Text = "Rem. Bal."
        '
        'TxtEPPAvailBal
        '
        Me.TxtEPPAvailBal.BackColor = System.Drawing.Color.White
        Me.TxtEPPAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEPPAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtEPPAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtEPPAvailBal.Enabled = False
        Me.TxtEPPAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtEPPAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEPPAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.Location = New System.Drawing.Point(311, 173)
        Me.TxtEPPAvailBal.MaxLength = 10
        Me.TxtEPPAvailBal.MyText = Nothing
        Me.TxtEPPAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.Name = "TxtEPPAvailBal"
        Me.TxtEPPAvailBal.SecurityCode = Nothing
        Me.TxtEPPAvailBal.Size = New System.Drawing.Size(109, 22)
        Me.TxtEPPAvailBal.TabIndex = 5941
        Me.TxtEPPAvailBal.Tag = "EPPAvailBal"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(251, 177)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(56, 12)
        Me.Label73.TabIndex = 5943
        Me.Label73.Text = "Avail. Bal."
        '
        'TxtEPPAmt
        '
        Me.TxtEPPAmt.AccessibleName = "EP"
        Me.TxtEPPAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEPPAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtEPPAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtEPPAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtEPPAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEPPAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.Location = New System.Drawing.Point(125, 174)
        Me.TxtEPPAmt.MaxLength = 10
        Me.TxtEPPAmt.MyText = Nothing
        Me.TxtEPPAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.Name = "TxtEPPAmt"
        Me.TxtEPPAmt.SecurityCode = Nothing
        Me.TxtEPPAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtEPPAmt.TabIndex = 5940
        Me.TxtEPPAmt.Tag = "ERP"
        '
        'ChkBxEPP
        '
        Me.ChkBxEPP.AccessibleName = "ER"
        Me.ChkBxEPP.AutoSize = True
        Me.ChkBxEPP.Enabled = False
        Me.ChkBxEPP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxEPP.Location = New System.Drawing.Point(5, 177)
        Me.ChkBxEPP.Name = "ChkBxEPP"
        Me.ChkBxEPP.Size = New System.Drawing.Size(86, 16)
        Me.ChkBxEPP.TabIndex = 5939
        Me.ChkBxEPP.Tag = "ERP"
        Me.ChkBxEPP.Text = "By ERP (ER)"
        Me.ToolTip1.SetToolTip(Me.ChkBxEPP, "By ERP (ER)")
        Me.ChkBxEPP.UseVisualStyleBackColor = True
        '
        'TxtVRemBal
        '
        Me.TxtVRemBal.BackColor = System.Drawing.Color.White
        Me.TxtVRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtVRemBal.Enabled = False
        Me.TxtVRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtVRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtVRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVRemBal.Location = New System.Drawing.Point(499, 129)
        Me.TxtVRemBal.MaxLength = 10
        Me.TxtVRemBal.MyText = Nothing
        Me.TxtVRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVRemBal.Name = "TxtVRemBal"
        Me.TxtVRemBal.SecurityCode = Nothing
        Me.TxtVRemBal.Size = New System.Drawing.Size(104, 22)
        Me.TxtVRemBal.TabIndex = 5937
        Me.TxtVRemBal.Tag = "ChDDNo"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(444, 134)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 12)
        Me.Label43.TabIndex = 5938
        Me.Label43.Text = "Rem. Bal."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Label65.Location = New System.Drawing.Point(429, 221)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(67, 12)
        Me.Label65.TabIndex = 5936
        Me.Label65.Text = "Coupon Disc."
        '
        'TxtCouponAmt
        '
        Me.TxtCouponAmt.BackColor = System.Drawing.Color.White
        Me.TxtCouponAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCouponAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCouponAmt.Enabled = False
        Me.TxtCouponAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCouponAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCouponAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCouponAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCouponAmt.Location = New System.Drawing.Point(499, 216)
        Me.TxtCouponAmt.MyText = Nothing
        Me.TxtCouponAmt.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtCouponAmt.Name = "TxtCouponAmt"
        Me.TxtCouponAmt.SecurityCode = Nothing
        Me.TxtCouponAmt.Size = New System.Drawing.Size(104, 22)
        Me.TxtCouponAmt.TabIndex = 5935
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Label64.Location = New System.Drawing.Point(176, 221)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(131, 12)
        Me.Label64.TabIndex = 5934
        Me.Label64.Text = "Enter No.Of Disc.Coupons"
        '
        'TxtNoOfCoupons
        '
        Me.TxtNoOfCoupons.BackColor = System.Drawing.Color.White
        Me.TxtNoOfCoupons.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtNoOfCoupons.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtNoOfCoupons.Enabled = False
        Me.TxtNoOfCoupons.EnterColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtNoOfCoupons.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNoOfCoupons.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.Location = New System.Drawing.Point(311, 217)
        Me.TxtNoOfCoupons.MyText = Nothing
        Me.TxtNoOfCoupons.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.Name = "TxtNoOfCoupons"
        Me.TxtNoOfCoupons.SecurityCode = Nothing
        Me.TxtNoOfCoupons.Size = New System.Drawing.Size(109, 22)
        Me.TxtNoOfCoupons.TabIndex = 5932
        '
        'ChkBxCouponDisc
        '
        Me.ChkBxCouponDisc.AccessibleName = "DC"
        Me.ChkBxCouponDisc.AutoSize = True
        Me.ChkBxCouponDisc.BackColor = System.Drawing.Color.Transparent
        Me.ChkBxCouponDisc.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold)
        Me.ChkBxCouponDisc.Location = New System.Drawing.Point(5, 221)
        Me.ChkBxCouponDisc.Name = "ChkBxCouponDisc"
        Me.ChkBxCouponDisc.Size = New System.Drawing.Size(128, 16)
        Me.ChkBxCouponDisc.TabIndex = 5933
        Me.ChkBxCouponDisc.Tag = "Discount Coupon"
        Me.ChkBxCouponDisc.Text = "By Disc. Coupon (DC)"
        Me.ToolTip1.SetToolTip(Me.ChkBxCouponDisc, "By Discount Coupon (DC)")
        Me.ChkBxCouponDisc.UseVisualStyleBackColor = False
        '
        'CmbCard
        '
        Me.CmbCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCard.FormattingEnabled = True
        Me.CmbCard.Location = New System.Drawing.Point(500, 152)
        Me.CmbCard.Name = "CmbCard"
        Me.CmbCard.Size = New System.Drawing.Size(102, 21)
        Me.CmbCard.TabIndex = 1036
        Me.CmbCard.Tag = ""
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(442, 157)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(54, 12)
        Me.Label56.TabIndex = 5931
        Me.Label56.Text = "Card Type"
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
        'LblTotalPay
        '
        Me.LblTotalPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalPay.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblTotalPay.Location = New System.Drawing.Point(125, 242)
        Me.LblTotalPay.Name = "LblTotalPay"
        Me.LblTotalPay.Size = New System.Drawing.Size(110, 22)
        Me.LblTotalPay.TabIndex = 5928
        Me.LblTotalPay.Text = "0"
        Me.LblTotalPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LblTotalPay, "Sum of Payment:")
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
        'LnkLblHide
        '
        Me.LnkLblHide.AutoSize = True
        Me.LnkLblHide.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblHide.Location = New System.Drawing.Point(818, 251)
        Me.LnkLblHide.Name = "LnkLblHide"
        Me.LnkLblHide.Size = New System.Drawing.Size(28, 12)
        Me.LnkLblHide.TabIndex = 5926
        Me.LnkLblHide.TabStop = True
        Me.LnkLblHide.Text = "Hide"
        '
        'TxtNarration
        '
        Me.TxtNarration.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtNarration.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtNarration.EnterColor = System.Drawing.Color.Empty
        Me.TxtNarration.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtNarration.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNarration.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNarration.Location = New System.Drawing.Point(311, 107)
        Me.TxtNarration.MaxLength = 1000
        Me.TxtNarration.MyText = Nothing
        Me.TxtNarration.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.SecurityCode = Nothing
        Me.TxtNarration.Size = New System.Drawing.Size(527, 22)
        Me.TxtNarration.TabIndex = 1059
        Me.TxtNarration.Tag = "Remarks.."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(253, 110)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 12)
        Me.Label54.TabIndex = 5886
        Me.Label54.Text = "Narration"
        '
        'DTPDD
        '
        Me.DTPDD.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDD.CustomFormat = "dd-MMM-yyyy"
        Me.DTPDD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDD.Location = New System.Drawing.Point(499, 62)
        Me.DTPDD.Name = "DTPDD"
        Me.DTPDD.Size = New System.Drawing.Size(104, 21)
        Me.DTPDD.TabIndex = 1027
        '
        'DTPChq
        '
        Me.DTPChq.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPChq.CustomFormat = "dd-MMM-yyyy"
        Me.DTPChq.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChq.Location = New System.Drawing.Point(499, ClmNo_CGST)
        Me.DTPChq.Name = "DTPChq"
        Me.DTPChq.Size = New System.Drawing.Size(104, 21)
        Me.DTPChq.TabIndex = 1017
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(638, 67)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(64, 12)
        Me.Label80.TabIndex = 5925
        Me.Label80.Text = "Select Bank"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(638, 46)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(64, 12)
        Me.Label79.TabIndex = 5924
        Me.Label79.Text = "Select Bank"
        '
        'CmbDDBank
        '
        Me.CmbDDBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDDBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbDDBank.FormattingEnabled = True
        Me.CmbDDBank.Location = New System.Drawing.Point(712, 64)
        Me.CmbDDBank.Name = "CmbDDBank"
        Me.CmbDDBank.Size = New System.Drawing.Size(125, 21)
        Me.CmbDDBank.TabIndex = 1029
        Me.CmbDDBank.Tag = "BillType"
        '
        'CmbChqBank
        '
        Me.CmbChqBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbChqBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbChqBank.FormattingEnabled = True
        Me.CmbChqBank.Location = New System.Drawing.Point(712, ClmNo_CGSTAmt)
        Me.CmbChqBank.Name = "CmbChqBank"
        Me.CmbChqBank.Size = New System.Drawing.Size(125, 21)
        Me.CmbChqBank.TabIndex = 1019
        Me.CmbChqBank.Tag = "BillType"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(444, 68)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(52, 12)
        Me.Label78.TabIndex = 5919
        Me.Label78.Text = "D.D. Date"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(446, 46)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(50, 12)
        Me.Label77.TabIndex = 5918
        Me.Label77.Text = "Chq Date"
        '
        'TxtDDNo
        '
        Me.TxtDDNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDDNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDDNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDDNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtDDNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDDNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDDNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDDNo.Location = New System.Drawing.Point(311, 63)
        Me.TxtDDNo.MaxLength = 10
        Me.TxtDDNo.MyText = Nothing
        Me.TxtDDNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDDNo.Name = "TxtDDNo"
        Me.TxtDDNo.SecurityCode = Nothing
        Me.TxtDDNo.Size = New System.Drawing.Size(109, 22)
        Me.TxtDDNo.TabIndex = 1025
        Me.TxtDDNo.Tag = "ChDDNo"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(263, 68)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(ClmNo_IGSTAmt, 12)
        Me.Label76.TabIndex = 5916
        Me.Label76.Text = "D.D. No."
        '
        'TxtDrCrCardNo
        '
        Me.TxtDrCrCardNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDrCrCardNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDrCrCardNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDrCrCardNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDrCrCardNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDrCrCardNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.Location = New System.Drawing.Point(311, 151)
        Me.TxtDrCrCardNo.MaxLength = 10
        Me.TxtDrCrCardNo.MyText = Nothing
        Me.TxtDrCrCardNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.Name = "TxtDrCrCardNo"
        Me.TxtDrCrCardNo.SecurityCode = Nothing
        Me.TxtDrCrCardNo.Size = New System.Drawing.Size(109, 22)
        Me.TxtDrCrCardNo.TabIndex = 1035
        Me.TxtDrCrCardNo.Tag = "ChDDNo"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(259, 156)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(46, 12)
        Me.Label75.TabIndex = 5914
        Me.Label75.Text = "Card No."
        '
        'TxtVAvailBal
        '
        Me.TxtVAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtVAvailBal.Enabled = False
        Me.TxtVAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtVAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtVAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVAvailBal.Location = New System.Drawing.Point(311, 129)
        Me.TxtVAvailBal.MaxLength = 10
        Me.TxtVAvailBal.MyText = Nothing
        Me.TxtVAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVAvailBal.Name = "TxtVAvailBal"
        Me.TxtVAvailBal.SecurityCode = Nothing
        Me.TxtVAvailBal.Size = New System.Drawing.Size(109, 22)
        Me.TxtVAvailBal.TabIndex = 1045
        Me.TxtVAvailBal.Tag = "ChDDNo"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(249, 133)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(56, 12)
        Me.Label74.TabIndex = 5911
        Me.Label74.Text = "Avail. Bal."
        Me.Label74.Visible = False
        '
        'TxtWRemBal
        '
        Me.TxtWRemBal.BackColor = System.Drawing.Color.White
        Me.TxtWRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtWRemBal.Enabled = False
        Me.TxtWRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtWRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Location = New System.Drawing.Point(499, 84)
        Me.TxtWRemBal.MaxLength = 10
        Me.TxtWRemBal.MyText = Nothing
        Me.TxtWRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Name = "TxtWRemBal"
        Me.TxtWRemBal.SecurityCode = Nothing
        Me.TxtWRemBal.Size = New System.Drawing.Size(104, 22)
        Me.TxtWRemBal.TabIndex = 1053
        Me.TxtWRemBal.Tag = "ChDDNo"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(444, 89)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(52, 12)
        Me.Label71.TabIndex = 5906
        Me.Label71.Text = "Rem. Bal."
        '
        'TxtWAvailBal
        '
        Me.TxtWAvailBal.BackColor = System.Drawing.Color.White
        Me.TxtWAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtWAvailBal.Enabled = False
        Me.TxtWAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtWAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.Location = New System.Drawing.Point(311, 85)
        Me.TxtWAvailBal.MaxLength = 10
        Me.TxtWAvailBal.MyText = Nothing
        Me.TxtWAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.Name = "TxtWAvailBal"
        Me.TxtWAvailBal.SecurityCode = Nothing
        Me.TxtWAvailBal.Size = New System.Drawing.Size(109, 22)
        Me.TxtWAvailBal.TabIndex = 1051
        Me.TxtWAvailBal.Tag = "ChDDNo"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(251, 89)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(56, 12)
        Me.Label70.TabIndex = 5904
        Me.Label70.Text = "Avail. Bal."
        '
        'TxtChqNo
        '
        Me.TxtChqNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtChqNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtChqNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtChqNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtChqNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtChqNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtChqNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtChqNo.Location = New System.Drawing.Point(311, ClmNo_CGST)
        Me.TxtChqNo.MaxLength = 10
        Me.TxtChqNo.MyText = Nothing
        Me.TxtChqNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtChqNo.Name = "TxtChqNo"
        Me.TxtChqNo.SecurityCode = Nothing
        Me.TxtChqNo.Size = New System.Drawing.Size(109, 22)
        Me.TxtChqNo.TabIndex = 1015
        Me.TxtChqNo.Tag = "ChDDNo"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(247, 46)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(60, 12)
        Me.Label69.TabIndex = 5902
        Me.Label69.Text = "Cheque No."
        '
        'TxtIFSCCode
        '
        Me.TxtIFSCCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIFSCCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtIFSCCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtIFSCCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtIFSCCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIFSCCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.Location = New System.Drawing.Point(711, 19)
        Me.TxtIFSCCode.MaxLength = 20
        Me.TxtIFSCCode.MyText = Nothing
        Me.TxtIFSCCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.Name = "TxtIFSCCode"
        Me.TxtIFSCCode.SecurityCode = Nothing
        Me.TxtIFSCCode.Size = New System.Drawing.Size(127, 22)
        Me.TxtIFSCCode.TabIndex = 1009
        Me.TxtIFSCCode.Tag = ""
        '
        'TxtAcNo
        '
        Me.TxtAcNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAcNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtAcNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtAcNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtAcNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtAcNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAcNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAcNo.Location = New System.Drawing.Point(499, 19)
        Me.TxtAcNo.MaxLength = 20
        Me.TxtAcNo.MyText = Nothing
        Me.TxtAcNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAcNo.Name = "TxtAcNo"
        Me.TxtAcNo.SecurityCode = Nothing
        Me.TxtAcNo.Size = New System.Drawing.Size(104, 22)
        Me.TxtAcNo.TabIndex = 1007
        Me.TxtAcNo.Tag = ""
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(615, 24)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(87, 12)
        Me.Label68.TabIndex = 5899
        Me.Label68.Text = "IFSC/RTGS Code"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(453, 24)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(ClmNo_IGST, 12)
        Me.Label67.TabIndex = 5898
        Me.Label67.Text = "A/c No."
        '
        'TxtCreditAmt
        '
        Me.TxtCreditAmt.AccessibleName = "T"
        Me.TxtCreditAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCreditAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCreditAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCreditAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCreditAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCreditAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.Location = New System.Drawing.Point(125, 108)
        Me.TxtCreditAmt.MaxLength = 10
        Me.TxtCreditAmt.MyText = Nothing
        Me.TxtCreditAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.Name = "TxtCreditAmt"
        Me.TxtCreditAmt.SecurityCode = Nothing
        Me.TxtCreditAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtCreditAmt.TabIndex = 1057
        Me.TxtCreditAmt.Tag = "ChDDNo"
        '
        'TxtWalletAmt
        '
        Me.TxtWalletAmt.AccessibleName = "W"
        Me.TxtWalletAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWalletAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWalletAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtWalletAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtWalletAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWalletAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.Location = New System.Drawing.Point(125, 86)
        Me.TxtWalletAmt.MaxLength = 10
        Me.TxtWalletAmt.MyText = Nothing
        Me.TxtWalletAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.Name = "TxtWalletAmt"
        Me.TxtWalletAmt.SecurityCode = Nothing
        Me.TxtWalletAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtWalletAmt.TabIndex = 1049
        Me.TxtWalletAmt.Tag = "ChDDNo"
        '
        'TxtVoucherAmt
        '
        Me.TxtVoucherAmt.AccessibleName = "V"
        Me.TxtVoucherAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVoucherAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVoucherAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtVoucherAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtVoucherAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVoucherAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.Location = New System.Drawing.Point(125, 130)
        Me.TxtVoucherAmt.MaxLength = 10
        Me.TxtVoucherAmt.MyText = Nothing
        Me.TxtVoucherAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.Name = "TxtVoucherAmt"
        Me.TxtVoucherAmt.SecurityCode = Nothing
        Me.TxtVoucherAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtVoucherAmt.TabIndex = 1039
        Me.TxtVoucherAmt.Tag = "ChDDNo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(243, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 12)
        Me.Label57.TabIndex = 5883
        Me.Label57.Text = "Select Bank"
        '
        'TxtCrDrAmt
        '
        Me.TxtCrDrAmt.AccessibleName = "R"
        Me.TxtCrDrAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCrDrAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCrDrAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCrDrAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCrDrAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCrDrAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.Location = New System.Drawing.Point(125, 152)
        Me.TxtCrDrAmt.MaxLength = 10
        Me.TxtCrDrAmt.MyText = Nothing
        Me.TxtCrDrAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.Name = "TxtCrDrAmt"
        Me.TxtCrDrAmt.SecurityCode = Nothing
        Me.TxtCrDrAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtCrDrAmt.TabIndex = 1033
        Me.TxtCrDrAmt.Tag = "ChDDNo"
        '
        'TxtDDAmt
        '
        Me.TxtDDAmt.AccessibleName = "D"
        Me.TxtDDAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDDAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDDAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDDAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDDAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDDAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.Location = New System.Drawing.Point(125, 64)
        Me.TxtDDAmt.MaxLength = 10
        Me.TxtDDAmt.MyText = Nothing
        Me.TxtDDAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.Name = "TxtDDAmt"
        Me.TxtDDAmt.SecurityCode = Nothing
        Me.TxtDDAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtDDAmt.TabIndex = 1023
        Me.TxtDDAmt.Tag = "ChDDNo"
        '
        'TxtChqAmt
        '
        Me.TxtChqAmt.AccessibleName = "Q"
        Me.TxtChqAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtChqAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtChqAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtChqAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtChqAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtChqAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.Location = New System.Drawing.Point(125, ClmNo_CGSTAmt)
        Me.TxtChqAmt.MaxLength = 10
        Me.TxtChqAmt.MyText = Nothing
        Me.TxtChqAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.Name = "TxtChqAmt"
        Me.TxtChqAmt.SecurityCode = Nothing
        Me.TxtChqAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtChqAmt.TabIndex = 1013
        Me.TxtChqAmt.Tag = "ChDDNo"
        '
        'TxtBankAmt
        '
        Me.TxtBankAmt.AccessibleName = "B"
        Me.TxtBankAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBankAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBankAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtBankAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtBankAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBankAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.Location = New System.Drawing.Point(125, 20)
        Me.TxtBankAmt.MaxLength = 10
        Me.TxtBankAmt.MyText = Nothing
        Me.TxtBankAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.Name = "TxtBankAmt"
        Me.TxtBankAmt.SecurityCode = Nothing
        Me.TxtBankAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtBankAmt.TabIndex = 1003
        Me.TxtBankAmt.Tag = "ChDDNo"
        '
        'CmbBank
        '
        Me.CmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBank.FormattingEnabled = True
        Me.CmbBank.Location = New System.Drawing.Point(311, 20)
        Me.CmbBank.Name = "CmbBank"
        Me.CmbBank.Size = New System.Drawing.Size(109, 21)
        Me.CmbBank.TabIndex = 1005
        Me.CmbBank.Tag = ""
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(151, 1)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 12)
        Me.Label60.TabIndex = 5885
        Me.Label60.Text = "Amount"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DimGray
        Me.Label59.Location = New System.Drawing.Point(5, 4)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(1693, 12)
        Me.Label59.TabIndex = 5885
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'ChkBxWallet
        '
        Me.ChkBxWallet.AccessibleName = "W"
        Me.ChkBxWallet.AutoSize = True
        Me.ChkBxWallet.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxWallet.Location = New System.Drawing.Point(5, 89)
        Me.ChkBxWallet.Name = "ChkBxWallet"
        Me.ChkBxWallet.Size = New System.Drawing.Size(98, 16)
        Me.ChkBxWallet.TabIndex = 1047
        Me.ChkBxWallet.Tag = "Wallet"
        Me.ChkBxWallet.Text = "By Wallet (W)"
        Me.ToolTip1.SetToolTip(Me.ChkBxWallet, "By Wallet (W)")
        Me.ChkBxWallet.UseVisualStyleBackColor = True
        '
        'ChkBxVoucher
        '
        Me.ChkBxVoucher.AccessibleName = "V"
        Me.ChkBxVoucher.AutoSize = True
        Me.ChkBxVoucher.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxVoucher.Location = New System.Drawing.Point(5, 133)
        Me.ChkBxVoucher.Name = "ChkBxVoucher"
        Me.ChkBxVoucher.Size = New System.Drawing.Size(100, 16)
        Me.ChkBxVoucher.TabIndex = 1037
        Me.ChkBxVoucher.Tag = "Voucher"
        Me.ChkBxVoucher.Text = "By Voucher (V)"
        Me.ToolTip1.SetToolTip(Me.ChkBxVoucher, "By Voucher (V)")
        Me.ChkBxVoucher.UseVisualStyleBackColor = True
        '
        'ChkBxDrCrCard
        '
        Me.ChkBxDrCrCard.AccessibleName = "CC"
        Me.ChkBxDrCrCard.AutoSize = True
        Me.ChkBxDrCrCard.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxDrCrCard.Location = New System.Drawing.Point(5, 155)
        Me.ChkBxDrCrCard.Name = "ChkBxDrCrCard"
        Me.ChkBxDrCrCard.Size = New System.Drawing.Size(87, 16)
        Me.ChkBxDrCrCard.TabIndex = 1031
        Me.ChkBxDrCrCard.Tag = "Cr. Card"
        Me.ChkBxDrCrCard.Text = "By Card (CC)"
        Me.ToolTip1.SetToolTip(Me.ChkBxDrCrCard, "By Card (CC)")
        Me.ChkBxDrCrCard.UseVisualStyleBackColor = True
        '
        'ChkBxCredit
        '
        Me.ChkBxCredit.AccessibleName = "T"
        Me.ChkBxCredit.AutoSize = True
        Me.ChkBxCredit.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxCredit.Location = New System.Drawing.Point(5, 112)
        Me.ChkBxCredit.Name = "ChkBxCredit"
        Me.ChkBxCredit.Size = New System.Drawing.Size(73, 16)
        Me.ChkBxCredit.TabIndex = 1055
        Me.ChkBxCredit.Tag = "Credit"
        Me.ChkBxCredit.Text = "Credit (T)"
        Me.ToolTip1.SetToolTip(Me.ChkBxCredit, "Credit (T)")
        Me.ChkBxCredit.UseVisualStyleBackColor = True
        '
        'ChkBxDD
        '
        Me.ChkBxDD.AccessibleName = "D"
        Me.ChkBxDD.AutoSize = True
        Me.ChkBxDD.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxDD.Location = New System.Drawing.Point(5, 67)
        Me.ChkBxDD.Name = "ChkBxDD"
        Me.ChkBxDD.Size = New System.Drawing.Size(80, 16)
        Me.ChkBxDD.TabIndex = 1021
        Me.ChkBxDD.Tag = "DD"
        Me.ChkBxDD.Text = "By D.D. (D)"
        Me.ToolTip1.SetToolTip(Me.ChkBxDD, "By D.D. (D)")
        Me.ChkBxDD.UseVisualStyleBackColor = True
        '
        'ChkBxChq
        '
        Me.ChkBxChq.AccessibleName = "Q"
        Me.ChkBxChq.AutoSize = True
        Me.ChkBxChq.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxChq.Location = New System.Drawing.Point(5, ClmNo_TotalTaxAmt)
        Me.ChkBxChq.Name = "ChkBxChq"
        Me.ChkBxChq.Size = New System.Drawing.Size(97, 16)
        Me.ChkBxChq.TabIndex = 1011
        Me.ChkBxChq.Tag = "Cheque"
        Me.ChkBxChq.Text = "By Cheque (Q)"
        Me.ToolTip1.SetToolTip(Me.ChkBxChq, "By Cheque (Q)")
        Me.ChkBxChq.UseVisualStyleBackColor = True
        '
        'ChkBxBank
        '
        Me.ChkBxBank.AccessibleName = "BD"
        Me.ChkBxBank.AutoSize = True
        Me.ChkBxBank.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxBank.Location = New System.Drawing.Point(5, 24)
        Me.ChkBxBank.Name = "ChkBxBank"
        Me.ChkBxBank.Size = New System.Drawing.Size(117, 16)
        Me.ChkBxBank.TabIndex = 1001
        Me.ChkBxBank.Tag = "Bank Deposit"
        Me.ChkBxBank.Text = "Bank Deposit (BD)"
        Me.ToolTip1.SetToolTip(Me.ChkBxBank, "Bank Deposit (BD)")
        Me.ChkBxBank.UseVisualStyleBackColor = True
        '
        'ChkBxUseCashBack
        '
        Me.ChkBxUseCashBack.AutoSize = True
        Me.ChkBxUseCashBack.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxUseCashBack.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxUseCashBack.Location = New System.Drawing.Point(665, 49)
        Me.ChkBxUseCashBack.Name = "ChkBxUseCashBack"
        Me.ChkBxUseCashBack.Size = New System.Drawing.Size(97, 17)
        Me.ChkBxUseCashBack.TabIndex = 15186
        Me.ChkBxUseCashBack.Text = "CASH BACK"
        Me.ChkBxUseCashBack.UseVisualStyleBackColor = True
        '
        'LblIGSTAmt
        '
        Me.LblIGSTAmt.AutoSize = True
        Me.LblIGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGSTAmt.Location = New System.Drawing.Point(567, 516)
        Me.LblIGSTAmt.Name = "LblIGSTAmt"
        Me.LblIGSTAmt.Size = New System.Drawing.Size(72, 12)
        Me.LblIGSTAmt.TabIndex = 15185
        Me.LblIGSTAmt.Text = "IGST Amt(+)"
    End Sub

End Class
