Partial Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditablePartyBill))
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(222, 156)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 12)
        Me.Label54.TabIndex = 5886
        Me.Label54.Text = "Narration"
        '
        'DTPDD
        '
        Me.DTPDD.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDD.CustomFormat = "dd-MMM-yy"
        Me.DTPDD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDD.Location = New System.Drawing.Point(457, 63)
        Me.DTPDD.Name = "DTPDD"
        Me.DTPDD.Size = New System.Drawing.Size(87, 21)
        Me.DTPDD.TabIndex = 1027
        '
        'DTPChq
        '
        Me.DTPChq.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPChq.CustomFormat = "dd-MMM-yy"
        Me.DTPChq.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChq.Location = New System.Drawing.Point(16, ClmNo_IGSTAmt)
        Me.DTPChq.Name = "DTPChq"
        Me.DTPChq.Size = New System.Drawing.Size(87, 21)
        Me.DTPChq.TabIndex = 1017
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(549, 69)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(64, 12)
        Me.Label80.TabIndex = 5925
        Me.Label80.Text = "Select Bank"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(549, 47)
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
        Me.CmbDDBank.Location = New System.Drawing.Point(637, 65)
        Me.CmbDDBank.Name = "CmbDDBank"
        Me.CmbDDBank.Size = New System.Drawing.Size(82, 21)
        Me.CmbDDBank.TabIndex = 1029
        Me.CmbDDBank.Tag = "BillType"
        '
        'CmbChqBank
        '
        Me.CmbChqBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbChqBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbChqBank.FormattingEnabled = True
        Me.CmbChqBank.Location = New System.Drawing.Point(637, ClmNo_TotalTaxAmt)
        Me.CmbChqBank.Name = "CmbChqBank"
        Me.CmbChqBank.Size = New System.Drawing.Size(82, 21)
        Me.CmbChqBank.TabIndex = 1019
        Me.CmbChqBank.Tag = "BillType"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(400, 69)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(52, 12)
        Me.Label78.TabIndex = 5919
        Me.Label78.Text = "D.D. Date"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(400, 47)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(50, 12)
        Me.Label77.TabIndex = 5918
        Me.Label77.Text = "Chq Date"
        '
        'TxtDDNo
        '
        Me.TxtDDNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDDNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDDNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDDNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtDDNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDDNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDDNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDDNo.Location = New System.Drawing.Point(286, 64)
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
        Me.Label76.Location = New System.Drawing.Point(221, 69)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(44, 12)
        Me.Label76.TabIndex = 5916
        Me.Label76.Text = "D.D. No."
        '
        'TxtDrCrCardNo
        '
        Me.TxtDrCrCardNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDrCrCardNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDrCrCardNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDrCrCardNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDrCrCardNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDrCrCardNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.Location = New System.Drawing.Point(286, 86)
        Me.TxtDrCrCardNo.MaxLength = 10
        Me.TxtDrCrCardNo.MyText = Nothing
        Me.TxtDrCrCardNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDrCrCardNo.Name = "TxtDrCrCardNo"
        Me.TxtDrCrCardNo.SecurityCode = Nothing
        Me.TxtDrCrCardNo.Size = New System.Drawing.Size(109, 22)
        Me.TxtDrCrCardNo.TabIndex = 1033
        Me.TxtDrCrCardNo.Tag = "ChDDNo"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(221, 91)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(46, 12)
        Me.Label75.TabIndex = 5914
        Me.Label75.Text = "Card No."
        '
        'TxtVRemDisc
        '
        Me.TxtVRemDisc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVRemDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVRemDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVRemDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtVRemDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVRemDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVRemDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVRemDisc.Location = New System.Drawing.Point(636, 108)
        Me.TxtVRemDisc.MaxLength = 10
        Me.TxtVRemDisc.MyText = Nothing
        Me.TxtVRemDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVRemDisc.Name = "TxtVRemDisc"
        Me.TxtVRemDisc.SecurityCode = Nothing
        Me.TxtVRemDisc.Size = New System.Drawing.Size(83, 22)
        Me.TxtVRemDisc.TabIndex = 1045
        Me.TxtVRemDisc.Tag = "ChDDNo"
        '
        'TxtVUsedDisc
        '
        Me.TxtVUsedDisc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVUsedDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVUsedDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVUsedDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtVUsedDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVUsedDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVUsedDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVUsedDisc.Location = New System.Drawing.Point(457, 108)
        Me.TxtVUsedDisc.MaxLength = 10
        Me.TxtVUsedDisc.MyText = Nothing
        Me.TxtVUsedDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVUsedDisc.Name = "TxtVUsedDisc"
        Me.TxtVUsedDisc.SecurityCode = Nothing
        Me.TxtVUsedDisc.Size = New System.Drawing.Size(87, 22)
        Me.TxtVUsedDisc.TabIndex = 1043
        Me.TxtVUsedDisc.Tag = "ChDDNo"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(561, 113)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(68, 12)
        Me.Label74.TabIndex = 5911
        Me.Label74.Text = "Remain Disc."
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(400, 113)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(55, 12)
        Me.Label73.TabIndex = 5910
        Me.Label73.Text = "Used Disc."
        '
        'TxtVTtlDisc
        '
        Me.TxtVTtlDisc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVTtlDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVTtlDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVTtlDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtVTtlDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVTtlDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVTtlDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVTtlDisc.Location = New System.Drawing.Point(286, 108)
        Me.TxtVTtlDisc.MaxLength = 10
        Me.TxtVTtlDisc.MyText = Nothing
        Me.TxtVTtlDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVTtlDisc.Name = "TxtVTtlDisc"
        Me.TxtVTtlDisc.SecurityCode = Nothing
        Me.TxtVTtlDisc.Size = New System.Drawing.Size(109, 22)
        Me.TxtVTtlDisc.TabIndex = 1041
        Me.TxtVTtlDisc.Tag = "ChDDNo"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(221, 113)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(57, 12)
        Me.Label72.TabIndex = 5908
        Me.Label72.Text = "Total Disc."
        '
        'TxtWRemBal
        '
        Me.TxtWRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtWRemBal.Enabled = False
        Me.TxtWRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtWRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Location = New System.Drawing.Point(457, 130)
        Me.TxtWRemBal.MaxLength = 10
        Me.TxtWRemBal.MyText = Nothing
        Me.TxtWRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Name = "TxtWRemBal"
        Me.TxtWRemBal.SecurityCode = Nothing
        Me.TxtWRemBal.Size = New System.Drawing.Size(87, 22)
        Me.TxtWRemBal.TabIndex = 1053
        Me.TxtWRemBal.Tag = "ChDDNo"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(400, 135)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(52, 12)
        Me.Label71.TabIndex = 5906
        Me.Label71.Text = "Rem. Bal."
        '
        'TxtWAvailBal
        '
        Me.TxtWAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtWAvailBal.Enabled = False
        Me.TxtWAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtWAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.Location = New System.Drawing.Point(286, 130)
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
        Me.Label70.Location = New System.Drawing.Point(221, 135)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(56, 12)
        Me.Label70.TabIndex = 5904
        Me.Label70.Text = "Avail. Bal."
        '
        'TxtChqNo
        '
        Me.TxtChqNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtChqNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtChqNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtChqNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtChqNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtChqNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtChqNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtChqNo.Location = New System.Drawing.Point(286, ClmNo_IGSTAmt)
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
        Me.Label69.Location = New System.Drawing.Point(222, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(60, 12)
        Me.Label69.TabIndex = 5902
        Me.Label69.Text = "Cheque No."
        '
        'TxtIFSCCode
        '
        Me.TxtIFSCCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIFSCCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtIFSCCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIFSCCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIFSCCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIFSCCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.Location = New System.Drawing.Point(636, 20)
        Me.TxtIFSCCode.MaxLength = 20
        Me.TxtIFSCCode.MyText = Nothing
        Me.TxtIFSCCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIFSCCode.Name = "TxtIFSCCode"
        Me.TxtIFSCCode.SecurityCode = Nothing
        Me.TxtIFSCCode.Size = New System.Drawing.Size(83, 22)
        Me.TxtIFSCCode.TabIndex = 1009
        Me.TxtIFSCCode.Tag = ""
        '
        'TxtAcNo
        '
        Me.TxtAcNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAcNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtAcNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAcNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtAcNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtAcNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAcNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAcNo.Location = New System.Drawing.Point(457, 20)
        Me.TxtAcNo.MaxLength = 20
        Me.TxtAcNo.MyText = Nothing
        Me.TxtAcNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAcNo.Name = "TxtAcNo"
        Me.TxtAcNo.SecurityCode = Nothing
        Me.TxtAcNo.Size = New System.Drawing.Size(87, 22)
        Me.TxtAcNo.TabIndex = 1007
        Me.TxtAcNo.Tag = ""
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(549, 25)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(87, 12)
        Me.Label68.TabIndex = 5899
        Me.Label68.Text = "IFSC/RTGS Code"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(400, 25)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 12)
        Me.Label67.TabIndex = 5898
        Me.Label67.Text = "A/c No."
        '
        'TxtCreditAmt
        '
        Me.TxtCreditAmt.AccessibleName = "T"
        Me.TxtCreditAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCreditAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCreditAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCreditAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCreditAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCreditAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.Location = New System.Drawing.Point(133, 152)
        Me.TxtCreditAmt.MaxLength = 10
        Me.TxtCreditAmt.MyText = Nothing
        Me.TxtCreditAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCreditAmt.Name = "TxtCreditAmt"
        Me.TxtCreditAmt.SecurityCode = Nothing
        Me.TxtCreditAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtCreditAmt.TabIndex = 1057
        Me.TxtCreditAmt.Tag = "ChDDNo"
        '
        'TxtWalletAmt
        '
        Me.TxtWalletAmt.AccessibleName = "W"
        Me.TxtWalletAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWalletAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWalletAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtWalletAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtWalletAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWalletAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.Location = New System.Drawing.Point(133, 130)
        Me.TxtWalletAmt.MaxLength = 10
        Me.TxtWalletAmt.MyText = Nothing
        Me.TxtWalletAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.Name = "TxtWalletAmt"
        Me.TxtWalletAmt.SecurityCode = Nothing
        Me.TxtWalletAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtWalletAmt.TabIndex = 1049
        Me.TxtWalletAmt.Tag = "ChDDNo"
        '
        'TxtVoucherAmt
        '
        Me.TxtVoucherAmt.AccessibleName = "V"
        Me.TxtVoucherAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVoucherAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVoucherAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVoucherAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVoucherAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVoucherAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.Location = New System.Drawing.Point(133, 108)
        Me.TxtVoucherAmt.MaxLength = 10
        Me.TxtVoucherAmt.MyText = Nothing
        Me.TxtVoucherAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVoucherAmt.Name = "TxtVoucherAmt"
        Me.TxtVoucherAmt.SecurityCode = Nothing
        Me.TxtVoucherAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtVoucherAmt.TabIndex = 1039
        Me.TxtVoucherAmt.Tag = "ChDDNo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(222, 25)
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
        Me.TxtCrDrAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCrDrAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCrDrAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCrDrAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.Location = New System.Drawing.Point(133, 86)
        Me.TxtCrDrAmt.MaxLength = 10
        Me.TxtCrDrAmt.MyText = Nothing
        Me.TxtCrDrAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCrDrAmt.Name = "TxtCrDrAmt"
        Me.TxtCrDrAmt.SecurityCode = Nothing
        Me.TxtCrDrAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtCrDrAmt.TabIndex = 1032
        Me.TxtCrDrAmt.Tag = "ChDDNo"
        '
        'TxtDDAmt
        '
        Me.TxtDDAmt.AccessibleName = "D"
        Me.TxtDDAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDDAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDDAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDDAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDDAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDDAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.Location = New System.Drawing.Point(133, 64)
        Me.TxtDDAmt.MaxLength = 10
        Me.TxtDDAmt.MyText = Nothing
        Me.TxtDDAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDDAmt.Name = "TxtDDAmt"
        Me.TxtDDAmt.SecurityCode = Nothing
        Me.TxtDDAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtDDAmt.TabIndex = 1023
        Me.TxtDDAmt.Tag = "ChDDNo"
        '
        'TxtChqAmt
        '
        Me.TxtChqAmt.AccessibleName = "Q"
        Me.TxtChqAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtChqAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtChqAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtChqAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtChqAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtChqAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.Location = New System.Drawing.Point(133, ClmNo_IGSTAmt)
        Me.TxtChqAmt.MaxLength = 10
        Me.TxtChqAmt.MyText = Nothing
        Me.TxtChqAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtChqAmt.Name = "TxtChqAmt"
        Me.TxtChqAmt.SecurityCode = Nothing
        Me.TxtChqAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtChqAmt.TabIndex = 1013
        Me.TxtChqAmt.Tag = "ChDDNo"
        '
        'TxtBankAmt
        '
        Me.TxtBankAmt.AccessibleName = "B"
        Me.TxtBankAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBankAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBankAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBankAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBankAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBankAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.Location = New System.Drawing.Point(133, 20)
        Me.TxtBankAmt.MaxLength = 10
        Me.TxtBankAmt.MyText = Nothing
        Me.TxtBankAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBankAmt.Name = "TxtBankAmt"
        Me.TxtBankAmt.SecurityCode = Nothing
        Me.TxtBankAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtBankAmt.TabIndex = 1003
        Me.TxtBankAmt.Tag = "ChDDNo"
        '
        'CmbBank
        '
        Me.CmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBank.FormattingEnabled = True
        Me.CmbBank.Location = New System.Drawing.Point(286, 21)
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
        Me.Label60.Size = New System.Drawing.Size(45, 12)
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
        Me.ChkBxWallet.Location = New System.Drawing.Point(5, 133)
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
        Me.ChkBxVoucher.Location = New System.Drawing.Point(5, 112)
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
        Me.ChkBxDrCrCard.Location = New System.Drawing.Point(5, 90)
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
        Me.ChkBxCredit.Location = New System.Drawing.Point(5, 155)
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
        Me.ChkBxDD.Location = New System.Drawing.Point(5, 68)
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
        Me.ChkBxChq.Location = New System.Drawing.Point(5, 46)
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
        'TxtDelvPlace
        '
        Me.TxtDelvPlace.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDelvPlace.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDelvPlace.EnterColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDelvPlace.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDelvPlace.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Location = New System.Drawing.Point(88, 465)
        Me.TxtDelvPlace.MaxLength = 1000
        Me.TxtDelvPlace.MyText = Nothing
        Me.TxtDelvPlace.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Name = "TxtDelvPlace"
        Me.TxtDelvPlace.SecurityCode = Nothing
        Me.TxtDelvPlace.Size = New System.Drawing.Size(314, 22)
        Me.TxtDelvPlace.TabIndex = 65
        Me.TxtDelvPlace.Tag = "Remarks.."
        '
        'LblDeliveryPlace
        '
        Me.LblDeliveryPlace.AutoSize = True
        Me.LblDeliveryPlace.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDeliveryPlace.Location = New System.Drawing.Point(5, 470)
        Me.LblDeliveryPlace.Name = "LblDeliveryPlace"
        Me.LblDeliveryPlace.Size = New System.Drawing.Size(80, 12)
        Me.LblDeliveryPlace.TabIndex = 5884
        Me.LblDeliveryPlace.Text = "Delivery Place:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(142, 536)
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
        Me.LblAvailQty.Location = New System.Drawing.Point(169, 172)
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
        Me.Label52.Location = New System.Drawing.Point(520, 109)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(44, 10)
        Me.Label52.TabIndex = 5863
        Me.Label52.Text = "TaxType:"
        Me.ToolTip1.SetToolTip(Me.Label52, "R.P.")
        Me.Label52.Visible = False
        '
        'TxtTaxType
        '
        Me.TxtTaxType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTaxType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxType.Enabled = False
        Me.TxtTaxType.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.Location = New System.Drawing.Point(525, 114)
        Me.TxtTaxType.MyText = Nothing
        Me.TxtTaxType.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxType.Name = "TxtTaxType"
        Me.TxtTaxType.SecurityCode = Nothing
        Me.TxtTaxType.Size = New System.Drawing.Size(31, 22)
        Me.TxtTaxType.TabIndex = 5862
        Me.TxtTaxType.Tag = "ProdId"
        Me.TxtTaxType.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(301, 109)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(ClmNo_HSNCode, 10)
        Me.Label50.TabIndex = 5859
        Me.Label50.Text = "VDisc.:"
        Me.ToolTip1.SetToolTip(Me.Label50, "R.P.")
        Me.Label50.Visible = False
        '
        'TxtVDiscount
        '
        Me.TxtVDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVDiscount.Enabled = False
        Me.TxtVDiscount.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVDiscount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.Location = New System.Drawing.Point(303, 114)
        Me.TxtVDiscount.MaxLength = 10
        Me.TxtVDiscount.MyText = Nothing
        Me.TxtVDiscount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVDiscount.Name = "TxtVDiscount"
        Me.TxtVDiscount.SecurityCode = Nothing
        Me.TxtVDiscount.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtVDiscount.TabIndex = 5858
        Me.TxtVDiscount.Tag = "VDiscount"
        Me.ToolTip1.SetToolTip(Me.TxtVDiscount, "Voucher Discount")
        Me.TxtVDiscount.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(257, 109)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(ClmNo_IGST, 10)
        Me.Label48.TabIndex = 5855
        Me.Label48.Text = "F.Point:"
        Me.ToolTip1.SetToolTip(Me.Label48, "Fund Point")
        Me.Label48.Visible = False
        '
        'TxtFPoint
        '
        Me.TxtFPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPoint.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtFPoint.Enabled = False
        Me.TxtFPoint.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtFPoint.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPoint.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.Location = New System.Drawing.Point(251, 114)
        Me.TxtFPoint.MaxLength = 10
        Me.TxtFPoint.MyText = Nothing
        Me.TxtFPoint.MyTextBoxColor = System.Drawing.Color.Empty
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
        Me.CmbInvoiceType.Location = New System.Drawing.Point(111, -11)
        Me.CmbInvoiceType.Name = "CmbInvoiceType"
        Me.CmbInvoiceType.Size = New System.Drawing.Size(96, 21)
        Me.CmbInvoiceType.TabIndex = 10
        Me.CmbInvoiceType.Tag = "BillType"
        Me.CmbInvoiceType.Visible = False
        '
        'LblInvoiceType
        '
        Me.LblInvoiceType.AutoSize = True
        Me.LblInvoiceType.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvoiceType.Location = New System.Drawing.Point(26, -5)
        Me.LblInvoiceType.Name = "LblInvoiceType"
        Me.LblInvoiceType.Size = New System.Drawing.Size(73, 12)
        Me.LblInvoiceType.TabIndex = 5853
        Me.LblInvoiceType.Text = "Invoice Type:"
        Me.LblInvoiceType.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(453, 109)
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
        Me.TxtTaxExcldDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxExcldDP.Enabled = False
        Me.TxtTaxExcldDP.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxExcldDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxExcldDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxExcldDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxExcldDP.Location = New System.Drawing.Point(446, 114)
        Me.TxtTaxExcldDP.MaxLength = 10
        Me.TxtTaxExcldDP.MyText = Nothing
        Me.TxtTaxExcldDP.MyTextBoxColor = System.Drawing.Color.Empty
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
        Me.Label45.Location = New System.Drawing.Point(378, 109)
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
        Me.TxtCommssnAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCommssnAmt.Enabled = False
        Me.TxtCommssnAmt.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCommssnAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.Location = New System.Drawing.Point(373, 114)
    End Sub

End Class
