Partial Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPurchaseOrderRecv))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.CmbGST = New System.Windows.Forms.ComboBox
        Me.CmbInvoiceType = New System.Windows.Forms.ComboBox
        Me.LblInvoiceType = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.PnlImg = New System.Windows.Forms.Panel
        Me.LblImgMsg = New System.Windows.Forms.Label
        Me.TxtRefNo = New NewTexBoxControl.BISPLTextBox
        Me.GridData = New FlexCell.Grid
        Me.TxtSuppStateCode = New NewTexBoxControl.BISPLTextBox
        Me.BtnReset = New System.Windows.Forms.Button
        Me.CmbTaxBase = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtTaxPer = New NewTexBoxControl.BISPLTextBox
        Me.LblGSTPer = New System.Windows.Forms.Label
        Me.CmbTaxType = New System.Windows.Forms.ComboBox
        Me.ChkAllParty = New System.Windows.Forms.CheckBox
        Me.LblBkAllParty = New System.Windows.Forms.Label
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox
        Me.ChkDateWs = New System.Windows.Forms.CheckBox
        Me.LblTRecords = New System.Windows.Forms.Label
        Me.ChkBxAll = New System.Windows.Forms.CheckBox
        Me.LblBckAll = New System.Windows.Forms.Label
        Me.TxtSuppCode = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LnkLblInvWs = New System.Windows.Forms.LinkLabel
        Me.TxtSupplierName = New NewTexBoxControl.BISPLTextBox
        Me.DTPTo = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker
        Me.LblPartyNm = New System.Windows.Forms.Label
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.GridDetail = New FlexCell.Grid
        Me.Label6 = New System.Windows.Forms.Label
        Me.PnlAmount = New System.Windows.Forms.Panel
        Me.LblIGSTAmt = New System.Windows.Forms.Label
        Me.TxtIGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.LblCGSTAmt = New System.Windows.Forms.Label
        Me.TxtCGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.LblSGSTAmt = New System.Windows.Forms.Label
        Me.TxtTaxAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtTotalAmount = New NewTexBoxControl.BISPLTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtCashDiscAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtTotalDedc = New NewTexBoxControl.BISPLTextBox
        Me.TxtExpiredAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtDemageAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtShortAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtShortQty = New NewTexBoxControl.BISPLTextBox
        Me.LblNetPayable = New System.Windows.Forms.Label
        Me.TxtOtherCharges = New NewTexBoxControl.BISPLTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtFreightAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtTradeDisc = New NewTexBoxControl.BISPLTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.LblOrderStatus = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtRemQty = New NewTexBoxControl.BISPLTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtDemageQty = New NewTexBoxControl.BISPLTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtExpiredQty = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtRecvQty = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtOrdQty = New NewTexBoxControl.BISPLTextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.LblTotalBV = New System.Windows.Forms.Label
        Me.LblVerticalLine = New System.Windows.Forms.Label
        Me.TxtTotKitBv = New NewTexBoxControl.BISPLTextBox
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.DTPLRDate = New System.Windows.Forms.DateTimePicker
        Me.TxtLRNo = New NewTexBoxControl.BISPLTextBox
        Me.CmbTransport = New System.Windows.Forms.ComboBox
        Me.CmbCourier = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtAmount = New NewTexBoxControl.BISPLTextBox
        Me.TxtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmrMsg = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.PnlImg.SuspendLayout()
        Me.PnlAmount.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.CmbGST)
        Me.PnlBorder.Controls.Add(Me.CmbInvoiceType)
        Me.PnlBorder.Controls.Add(Me.LblInvoiceType)
        Me.PnlBorder.Controls.Add(Me.Label35)
        Me.PnlBorder.Controls.Add(Me.PnlImg)
        Me.PnlBorder.Controls.Add(Me.TxtRefNo)
        Me.PnlBorder.Controls.Add(Me.GridData)
        Me.PnlBorder.Controls.Add(Me.TxtSuppStateCode)
        Me.PnlBorder.Controls.Add(Me.BtnReset)
        Me.PnlBorder.Controls.Add(Me.CmbTaxBase)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Controls.Add(Me.TxtTaxPer)
        Me.PnlBorder.Controls.Add(Me.LblGSTPer)
        Me.PnlBorder.Controls.Add(Me.CmbTaxType)
        Me.PnlBorder.Controls.Add(Me.ChkAllParty)
        Me.PnlBorder.Controls.Add(Me.LblBkAllParty)
        Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
        Me.PnlBorder.Controls.Add(Me.ChkDateWs)
        Me.PnlBorder.Controls.Add(Me.LblTRecords)
        Me.PnlBorder.Controls.Add(Me.ChkBxAll)
        Me.PnlBorder.Controls.Add(Me.LblBckAll)
        Me.PnlBorder.Controls.Add(Me.TxtSuppCode)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.LnkLblInvWs)
        Me.PnlBorder.Controls.Add(Me.TxtSupplierName)
        Me.PnlBorder.Controls.Add(Me.DTPTo)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.DTPFrom)
        Me.PnlBorder.Controls.Add(Me.LblPartyNm)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.GridDetail)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.PnlAmount)
        Me.PnlBorder.Controls.Add(Me.Label16)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1249, 621)
        Me.PnlBorder.TabIndex = 1
        '
        'CmbGST
        '
        Me.CmbGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbGST.FormattingEnabled = True
        Me.CmbGST.Location = New System.Drawing.Point(667, 106)
        Me.CmbGST.Name = "CmbGST"
        Me.CmbGST.Size = New System.Drawing.Size(122, 21)
        Me.CmbGST.TabIndex = 16
        Me.CmbGST.Tag = "VATTax"
        '
        'CmbInvoiceType
        '
        Me.CmbInvoiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInvoiceType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbInvoiceType.FormattingEnabled = True
        Me.CmbInvoiceType.Location = New System.Drawing.Point(235, 105)
        Me.CmbInvoiceType.Name = "CmbInvoiceType"
        Me.CmbInvoiceType.Size = New System.Drawing.Size(122, 21)
        Me.CmbInvoiceType.TabIndex = 12
        Me.CmbInvoiceType.Tag = "InvoiceType"
        '
        'LblInvoiceType
        '
        Me.LblInvoiceType.AutoSize = True
        Me.LblInvoiceType.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvoiceType.Location = New System.Drawing.Point(173, 110)
        Me.LblInvoiceType.Name = "LblInvoiceType"
        Me.LblInvoiceType.Size = New System.Drawing.Size(56, 12)
        Me.LblInvoiceType.TabIndex = 5897
        Me.LblInvoiceType.Text = "Inv. Type:"
        Me.ToolTip1.SetToolTip(Me.LblInvoiceType, "Invoice Type:")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(13, 110)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 12)
        Me.Label35.TabIndex = 5774
        Me.Label35.Text = "Ref. No.:"
        '
        'PnlImg
        '
        Me.PnlImg.BackColor = System.Drawing.Color.Transparent
        Me.PnlImg.BackgroundImage = CType(resources.GetObject("PnlImg.BackgroundImage"), System.Drawing.Image)
        Me.PnlImg.Controls.Add(Me.LblImgMsg)
        Me.PnlImg.Location = New System.Drawing.Point(882, -4)
        Me.PnlImg.Name = "PnlImg"
        Me.PnlImg.Size = New System.Drawing.Size(280, 141)
        Me.PnlImg.TabIndex = 5895
        Me.PnlImg.Visible = False
        '
        'LblImgMsg
        '
        Me.LblImgMsg.BackColor = System.Drawing.Color.Transparent
        Me.LblImgMsg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblImgMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblImgMsg.Location = New System.Drawing.Point(ClmNo_UOM, 20)
        Me.LblImgMsg.Name = "LblImgMsg"
        Me.LblImgMsg.Size = New System.Drawing.Size(193, 70)
        Me.LblImgMsg.TabIndex = 5893
        Me.LblImgMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRefNo
        '
        Me.TxtRefNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Location = New System.Drawing.Point(93, 105)
        Me.TxtRefNo.MaxLength = 10
        Me.TxtRefNo.MyText = Nothing
        Me.TxtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.SecurityCode = Nothing
        Me.TxtRefNo.Size = New System.Drawing.Size(74, 22)
        Me.TxtRefNo.TabIndex = 11
        Me.TxtRefNo.Tag = "RefNo"
        '
        'GridData
        '
        Me.GridData.AllowUserSort = True
        Me.GridData.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GridData.BackColorFixedSel = System.Drawing.Color.Gainsboro
        Me.GridData.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.GridData.CellBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DisplayRowNumber = True
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Location = New System.Drawing.Point(9, 137)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 11
        Me.GridData.SelectionBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Size = New System.Drawing.Size(663, 145)
        Me.GridData.TabIndex = 20
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TxtSuppStateCode
        '
        Me.TxtSuppStateCode.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtSuppStateCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtSuppStateCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSuppStateCode.Enabled = False
        Me.TxtSuppStateCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtSuppStateCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSuppStateCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSuppStateCode.LeaveColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtSuppStateCode.Location = New System.Drawing.Point(555, 26)
        Me.TxtSuppStateCode.MyText = Nothing
        Me.TxtSuppStateCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSuppStateCode.Name = "TxtSuppStateCode"
        Me.TxtSuppStateCode.SecurityCode = Nothing
        Me.TxtSuppStateCode.Size = New System.Drawing.Size(84, 22)
        Me.TxtSuppStateCode.TabIndex = 5892
        Me.TxtSuppStateCode.Tag = "PartyCode"
        Me.TxtSuppStateCode.Visible = False
        '
        'BtnReset
        '
        Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReset.Location = New System.Drawing.Point(146, 593)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(54, 24)
        Me.BtnReset.TabIndex = 54
        Me.BtnReset.Text = "&Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'CmbTaxBase
        '
        Me.CmbTaxBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTaxBase.FormattingEnabled = True
        Me.CmbTaxBase.Location = New System.Drawing.Point(422, 105)
        Me.CmbTaxBase.Name = "CmbTaxBase"
        Me.CmbTaxBase.Size = New System.Drawing.Size(69, 21)
        Me.CmbTaxBase.TabIndex = 12
        Me.CmbTaxBase.Tag = ""
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(365, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 12)
        Me.Label25.TabIndex = 5891
        Me.Label25.Text = "Tax Base:"
        '
        'TxtTaxPer
        '
        Me.TxtTaxPer.AccessibleDescription = ""
        Me.TxtTaxPer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTaxPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.Location = New System.Drawing.Point(667, 81)
        Me.TxtTaxPer.MaxLength = 7
        Me.TxtTaxPer.MyText = Nothing
        Me.TxtTaxPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.Name = "TxtTaxPer"
        Me.TxtTaxPer.SecurityCode = Nothing
        Me.TxtTaxPer.Size = New System.Drawing.Size(51, 22)
        Me.TxtTaxPer.TabIndex = 16
        Me.TxtTaxPer.Tag = ""
        Me.TxtTaxPer.Visible = False
        '
        'LblGSTPer
        '
        Me.LblGSTPer.AutoSize = True
        Me.LblGSTPer.BackColor = System.Drawing.Color.Transparent
        Me.LblGSTPer.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGSTPer.Location = New System.Drawing.Point(621, 110)
        Me.LblGSTPer.Name = "LblGSTPer"
        Me.LblGSTPer.Size = New System.Drawing.Size(ClmNo_IGST, 12)
        Me.LblGSTPer.TabIndex = 5888
        Me.LblGSTPer.Text = "GST(%)"
        '
        'CmbTaxType
        '
        Me.CmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTaxType.FormattingEnabled = True
        Me.CmbTaxType.Location = New System.Drawing.Point(553, 105)
        Me.CmbTaxType.Name = "CmbTaxType"
        Me.CmbTaxType.Size = New System.Drawing.Size(66, 21)
        Me.CmbTaxType.TabIndex = 14
        Me.CmbTaxType.Tag = "CatId"
        '
        'ChkAllParty
        '
        Me.ChkAllParty.AutoSize = True
        Me.ChkAllParty.BackColor = System.Drawing.Color.Transparent
        Me.ChkAllParty.Location = New System.Drawing.Point(487, 83)
        Me.ChkAllParty.Name = "ChkAllParty"
        Me.ChkAllParty.Size = New System.Drawing.Size(15, 14)
        Me.ChkAllParty.TabIndex = 5867
        Me.ChkAllParty.UseVisualStyleBackColor = False
        '
        'LblBkAllParty
        '
        Me.LblBkAllParty.BackColor = System.Drawing.Color.Transparent
        Me.LblBkAllParty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBkAllParty.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBkAllParty.Location = New System.Drawing.Point(483, 79)
        Me.LblBkAllParty.Name = "LblBkAllParty"
        Me.LblBkAllParty.Size = New System.Drawing.Size(21, 21)
        Me.LblBkAllParty.TabIndex = 5868
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.Enabled = False
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtPartyCode.Location = New System.Drawing.Point(604, 70)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(35, 22)
        Me.TxtPartyCode.TabIndex = 5864
        Me.TxtPartyCode.Tag = "PartyCode"
        Me.TxtPartyCode.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(543, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 5866
        Me.Label4.Text = "Party Code:"
        Me.Label4.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 5865
        Me.Label7.Text = "Deliver To:"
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
        Me.TxtPartyName.Location = New System.Drawing.Point(93, 78)
        Me.TxtPartyName.MaxLength = 100
        Me.TxtPartyName.MyText = Nothing
        Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyName.Name = "TxtPartyName"
        Me.TxtPartyName.SecurityCode = Nothing
        Me.TxtPartyName.Size = New System.Drawing.Size(388, 22)
        Me.TxtPartyName.TabIndex = 7
        Me.TxtPartyName.Tag = "PartyName"
        '
        'ChkDateWs
        '
        Me.ChkDateWs.AutoSize = True
        Me.ChkDateWs.BackColor = System.Drawing.Color.Transparent
        Me.ChkDateWs.Location = New System.Drawing.Point(93, 32)
        Me.ChkDateWs.Name = "ChkDateWs"
        Me.ChkDateWs.Size = New System.Drawing.Size(15, 14)
        Me.ChkDateWs.TabIndex = 5860
        Me.ChkDateWs.UseVisualStyleBackColor = False
        '
        'LblTRecords
        '
        Me.LblTRecords.AutoSize = True
        Me.LblTRecords.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTRecords.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTRecords.Location = New System.Drawing.Point(797, 110)
        Me.LblTRecords.Name = "LblTRecords"
        Me.LblTRecords.Size = New System.Drawing.Size(75, 12)
        Me.LblTRecords.TabIndex = 5859
        Me.LblTRecords.Tag = "Record: "
        Me.LblTRecords.Text = "Record: 0 of 0"
        '
        'ChkBxAll
        '
        Me.ChkBxAll.AutoSize = True
        Me.ChkBxAll.BackColor = System.Drawing.Color.Transparent
        Me.ChkBxAll.Location = New System.Drawing.Point(487, 57)
        Me.ChkBxAll.Name = "ChkBxAll"
        Me.ChkBxAll.Size = New System.Drawing.Size(15, 14)
        Me.ChkBxAll.TabIndex = 5849
        Me.ChkBxAll.UseVisualStyleBackColor = False
        '
        'LblBckAll
        '
        Me.LblBckAll.BackColor = System.Drawing.Color.Transparent
        Me.LblBckAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBckAll.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBckAll.Location = New System.Drawing.Point(483, 53)
        Me.LblBckAll.Name = "LblBckAll"
        Me.LblBckAll.Size = New System.Drawing.Size(21, 21)
        Me.LblBckAll.TabIndex = 5856
        '
        'TxtSuppCode
        '
        Me.TxtSuppCode.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtSuppCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtSuppCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSuppCode.Enabled = False
        Me.TxtSuppCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtSuppCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSuppCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSuppCode.LeaveColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtSuppCode.Location = New System.Drawing.Point(555, 49)
        Me.TxtSuppCode.MyText = Nothing
        Me.TxtSuppCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSuppCode.Name = "TxtSuppCode"
        Me.TxtSuppCode.SecurityCode = Nothing
        Me.TxtSuppCode.Size = New System.Drawing.Size(84, 22)
        Me.TxtSuppCode.TabIndex = 5854
        Me.TxtSuppCode.Tag = "PartyCode"
        Me.TxtSuppCode.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(508, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 12)
        Me.Label8.TabIndex = 5855
        Me.Label8.Text = "Supplier Code:"
        Me.Label8.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(512, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 12)
        Me.Label2.TabIndex = 5855
        Me.Label2.Text = "Supplier Code:"
        Me.Label2.Visible = False
        '
        'LnkLblInvWs
        '
        Me.LnkLblInvWs.AutoSize = True
        Me.LnkLblInvWs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblInvWs.Location = New System.Drawing.Point(508, 84)
        Me.LnkLblInvWs.Name = "LnkLblInvWs"
        Me.LnkLblInvWs.Size = New System.Drawing.Size(34, 13)
        Me.LnkLblInvWs.TabIndex = 5846
        Me.LnkLblInvWs.TabStop = True
        Me.LnkLblInvWs.Text = "View"
        '
        'TxtSupplierName
        '
        Me.TxtSupplierName.AccessibleDescription = ""
        Me.TxtSupplierName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSupplierName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtSupplierName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSupplierName.EnterColor = System.Drawing.Color.Empty
        Me.TxtSupplierName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSupplierName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSupplierName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtSupplierName.Location = New System.Drawing.Point(93, 52)
        Me.TxtSupplierName.MaxLength = 100
        Me.TxtSupplierName.MyText = Nothing
        Me.TxtSupplierName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSupplierName.Name = "TxtSupplierName"
        Me.TxtSupplierName.SecurityCode = Nothing
        Me.TxtSupplierName.Size = New System.Drawing.Size(388, 22)
        Me.TxtSupplierName.TabIndex = 5
        Me.TxtSupplierName.Tag = "PartyName"
        '
        'DTPTo
        '
        Me.DTPTo.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPTo.CustomFormat = "dd -MMM- yyy"
        Me.DTPTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTo.Location = New System.Drawing.Point(260, 28)
        Me.DTPTo.Name = "DTPTo"
        Me.DTPTo.Size = New System.Drawing.Size(125, 21)
        Me.DTPTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(238, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 5852
        Me.Label3.Text = "To"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 12)
        Me.Label5.TabIndex = 5851
        Me.Label5.Text = "Order Date:"
        '
        'DTPFrom
        '
        Me.DTPFrom.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPFrom.CustomFormat = "dd -MMM- yyy"
        Me.DTPFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFrom.Location = New System.Drawing.Point(110, 28)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(125, 21)
        Me.DTPFrom.TabIndex = 1
        '
        'LblPartyNm
        '
        Me.LblPartyNm.AutoSize = True
        Me.LblPartyNm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPartyNm.Location = New System.Drawing.Point(13, 57)
        Me.LblPartyNm.Name = "LblPartyNm"
        Me.LblPartyNm.Size = New System.Drawing.Size(49, 12)
        Me.LblPartyNm.TabIndex = 5850
        Me.LblPartyNm.Text = "Supplier:"
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(75, 593)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 52
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(10, 593)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(64, 24)
        Me.BtnSave.TabIndex = 50
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GridDetail
        '
        Me.GridDetail.AllowUserSort = True
        Me.GridDetail.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GridDetail.BackColorFixedSel = System.Drawing.Color.Gainsboro
        Me.GridDetail.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.GridDetail.CellBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.CheckedImage = CType(resources.GetObject("GridDetail.CheckedImage"), System.Drawing.Bitmap)
        Me.GridDetail.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDetail.DisplayRowNumber = True
        Me.GridDetail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.Location = New System.Drawing.Point(9, 289)
        Me.GridDetail.Name = "GridDetail"
        Me.GridDetail.Rows = 11
        Me.GridDetail.SelectionBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.Size = New System.Drawing.Size(663, 128)
        Me.GridDetail.TabIndex = 24
        Me.GridDetail.UncheckedImage = CType(resources.GetObject("GridDetail.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(495, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 12)
        Me.Label6.TabIndex = 5862
        Me.Label6.Text = "Tax Type:"
        '
        'PnlAmount
        '
        Me.PnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmount.Controls.Add(Me.LblIGSTAmt)
        Me.PnlAmount.Controls.Add(Me.TxtIGSTAmt)
        Me.PnlAmount.Controls.Add(Me.LblCGSTAmt)
        Me.PnlAmount.Controls.Add(Me.TxtCGSTAmt)
        Me.PnlAmount.Controls.Add(Me.LblSGSTAmt)
        Me.PnlAmount.Controls.Add(Me.TxtTaxAmt)
        Me.PnlAmount.Controls.Add(Me.Label38)
        Me.PnlAmount.Controls.Add(Me.TxtTotalAmount)
        Me.PnlAmount.Controls.Add(Me.Label36)
        Me.PnlAmount.Controls.Add(Me.TxtCashDiscPer)
        Me.PnlAmount.Controls.Add(Me.Label37)
        Me.PnlAmount.Controls.Add(Me.TxtCashDiscAmt)
        Me.PnlAmount.Controls.Add(Me.Label33)
        Me.PnlAmount.Controls.Add(Me.Label32)
        Me.PnlAmount.Controls.Add(Me.Label31)
        Me.PnlAmount.Controls.Add(Me.Label30)
        Me.PnlAmount.Controls.Add(Me.TxtTotalDedc)
        Me.PnlAmount.Controls.Add(Me.TxtExpiredAmt)
        Me.PnlAmount.Controls.Add(Me.TxtDemageAmt)
        Me.PnlAmount.Controls.Add(Me.TxtShortAmt)
        Me.PnlAmount.Controls.Add(Me.Label29)
        Me.PnlAmount.Controls.Add(Me.TxtShortQty)
        Me.PnlAmount.Controls.Add(Me.LblNetPayable)
        Me.PnlAmount.Controls.Add(Me.TxtOtherCharges)
        Me.PnlAmount.Controls.Add(Me.Label28)
        Me.PnlAmount.Controls.Add(Me.TxtFreightAmt)
        Me.PnlAmount.Controls.Add(Me.Label27)
        Me.PnlAmount.Controls.Add(Me.TxtTradeDisc)
        Me.PnlAmount.Controls.Add(Me.Label26)
        Me.PnlAmount.Controls.Add(Me.LblOrderStatus)
        Me.PnlAmount.Controls.Add(Me.Label23)
        Me.PnlAmount.Controls.Add(Me.TxtRemQty)
        Me.PnlAmount.Controls.Add(Me.Label22)
        Me.PnlAmount.Controls.Add(Me.TxtDemageQty)
        Me.PnlAmount.Controls.Add(Me.Label21)
        Me.PnlAmount.Controls.Add(Me.TxtExpiredQty)
        Me.PnlAmount.Controls.Add(Me.Label18)
        Me.PnlAmount.Controls.Add(Me.TxtRecvQty)
        Me.PnlAmount.Controls.Add(Me.Label17)
        Me.PnlAmount.Controls.Add(Me.Label1)
        Me.PnlAmount.Controls.Add(Me.TxtOrdQty)
        Me.PnlAmount.Controls.Add(Me.Label34)
        Me.PnlAmount.Controls.Add(Me.LblTotalBV)
        Me.PnlAmount.Controls.Add(Me.LblVerticalLine)
        Me.PnlAmount.Controls.Add(Me.TxtTotKitBv)
        Me.PnlAmount.Controls.Add(Me.TxtRemarks)
        Me.PnlAmount.Controls.Add(Me.TxtTotalBV)
        Me.PnlAmount.Controls.Add(Me.Label20)
        Me.PnlAmount.Controls.Add(Me.DTPLRDate)
        Me.PnlAmount.Controls.Add(Me.TxtLRNo)
        Me.PnlAmount.Controls.Add(Me.CmbTransport)
        Me.PnlAmount.Controls.Add(Me.CmbCourier)
        Me.PnlAmount.Controls.Add(Me.Label19)
        Me.PnlAmount.Controls.Add(Me.Label15)
        Me.PnlAmount.Controls.Add(Me.Label10)
        Me.PnlAmount.Controls.Add(Me.Label9)
        Me.PnlAmount.Controls.Add(Me.Label11)
        Me.PnlAmount.Controls.Add(Me.TxtAmount)
        Me.PnlAmount.Controls.Add(Me.TxtRndOff)
        Me.PnlAmount.Controls.Add(Me.TxtNetPayable)
        Me.PnlAmount.Controls.Add(Me.Label13)
        Me.PnlAmount.Controls.Add(Me.Label14)
        Me.PnlAmount.Location = New System.Drawing.Point(-1, 424)
        Me.PnlAmount.Name = "PnlAmount"
        Me.PnlAmount.Size = New System.Drawing.Size(1018, 166)
        Me.PnlAmount.TabIndex = 30
        '
        'LblIGSTAmt
        '
        Me.LblIGSTAmt.AutoSize = True
        Me.LblIGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGSTAmt.Location = New System.Drawing.Point(362, 121)
        Me.LblIGSTAmt.Name = "LblIGSTAmt"
        Me.LblIGSTAmt.Size = New System.Drawing.Size(72, 12)
        Me.LblIGSTAmt.TabIndex = 15205
        Me.LblIGSTAmt.Text = "IGST Amt(+)"
        '
        'TxtIGSTAmt
        '
        Me.TxtIGSTAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtIGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtIGSTAmt.Enabled = False
        Me.TxtIGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtIGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTAmt.Location = New System.Drawing.Point(360, 136)
        Me.TxtIGSTAmt.MaxLength = 1000
        Me.TxtIGSTAmt.MyText = Nothing
        Me.TxtIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.Name = "TxtIGSTAmt"
        Me.TxtIGSTAmt.SecurityCode = Nothing
        Me.TxtIGSTAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtIGSTAmt.TabIndex = 15204
        Me.TxtIGSTAmt.Tag = "Barcode"
        '
        'LblCGSTAmt
        '
        Me.LblCGSTAmt.AutoSize = True
        Me.LblCGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCGSTAmt.Location = New System.Drawing.Point(214, 121)
        Me.LblCGSTAmt.Name = "LblCGSTAmt"
        Me.LblCGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblCGSTAmt.TabIndex = 15203
        Me.LblCGSTAmt.Text = "CGST Amt(+)"
        '
        'TxtCGSTAmt
        '
        Me.TxtCGSTAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtCGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCGSTAmt.Enabled = False
        Me.TxtCGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCGSTAmt.Location = New System.Drawing.Point(211, 136)
        Me.TxtCGSTAmt.MaxLength = 1000
        Me.TxtCGSTAmt.MyText = Nothing
        Me.TxtCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.Name = "TxtCGSTAmt"
        Me.TxtCGSTAmt.SecurityCode = Nothing
        Me.TxtCGSTAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtCGSTAmt.TabIndex = 15202
        Me.TxtCGSTAmt.Tag = "Barcode"
        '
        'LblSGSTAmt
        '
        Me.LblSGSTAmt.AutoSize = True
        Me.LblSGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGSTAmt.Location = New System.Drawing.Point(287, 121)
        Me.LblSGSTAmt.Name = "LblSGSTAmt"
        Me.LblSGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblSGSTAmt.TabIndex = 15201
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
        '
        'TxtTaxAmt
        '
        Me.TxtTaxAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxAmt.Enabled = False
        Me.TxtTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxAmt.Location = New System.Drawing.Point(285, 136)
        Me.TxtTaxAmt.MaxLength = 1000
        Me.TxtTaxAmt.MyText = Nothing
        Me.TxtTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.Name = "TxtTaxAmt"
        Me.TxtTaxAmt.SecurityCode = Nothing
        Me.TxtTaxAmt.Size = New System.Drawing.Size(76, 22)
        Me.TxtTaxAmt.TabIndex = 15200
        Me.TxtTaxAmt.Tag = "Barcode"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(493, 122)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(74, 12)
        Me.Label38.TabIndex = 5910
        Me.Label38.Text = "Total Amount"
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtTotalAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmount.Enabled = False
        Me.TxtTotalAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmount.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.Location = New System.Drawing.Point(489, 136)
        Me.TxtTotalAmount.MyText = Nothing
        Me.TxtTotalAmount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.SecurityCode = Nothing
        Me.TxtTotalAmount.Size = New System.Drawing.Size(86, 22)
        Me.TxtTotalAmount.TabIndex = 5909
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(572, 121)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 12)
        Me.Label36.TabIndex = 5908
        Me.Label36.Text = "Disc. (%)"
        Me.ToolTip1.SetToolTip(Me.Label36, "Cash Discount (%)")
        '
        'TxtCashDiscPer
        '
        Me.TxtCashDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCashDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCashDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Location = New System.Drawing.Point(574, 136)
        Me.TxtCashDiscPer.MaxLength = 5
        Me.TxtCashDiscPer.MyText = "Discount"
        Me.TxtCashDiscPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Name = "TxtCashDiscPer"
        Me.TxtCashDiscPer.SecurityCode = Nothing
        Me.TxtCashDiscPer.Size = New System.Drawing.Size(56, 22)
        Me.TxtCashDiscPer.TabIndex = ClmNo_UOM
        Me.TxtCashDiscPer.Tag = "CashDiscPer"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(628, 121)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 12)
        Me.Label37.TabIndex = 5907
        Me.Label37.Text = "Cash Disc.(-)"
        Me.ToolTip1.SetToolTip(Me.Label37, "Cash Discount Amount")
        '
        'TxtCashDiscAmt
        '
        Me.TxtCashDiscAmt.BackColor = System.Drawing.Color.White
        Me.TxtCashDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCashDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCashDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Location = New System.Drawing.Point(629, 136)
        Me.TxtCashDiscAmt.MaxLength = 1000
        Me.TxtCashDiscAmt.MyText = Nothing
        Me.TxtCashDiscAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Name = "TxtCashDiscAmt"
        Me.TxtCashDiscAmt.SecurityCode = Nothing
        Me.TxtCashDiscAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtCashDiscAmt.TabIndex = ClmNo_CGSTAmt
        Me.TxtCashDiscAmt.Tag = "Barcode"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(789, 80)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 12)
        Me.Label33.TabIndex = 5904
        Me.Label33.Text = "Total Dedc."
        Me.ToolTip1.SetToolTip(Me.Label33, "Total Deduction Amount")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(706, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 12)
        Me.Label32.TabIndex = 5903
        Me.Label32.Text = "Exp.Amt"
        Me.ToolTip1.SetToolTip(Me.Label32, "Expired Amount")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(624, 80)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 12)
        Me.Label31.TabIndex = 5902
        Me.Label31.Text = "Demg. Amt"
        Me.ToolTip1.SetToolTip(Me.Label31, "Demage Amount")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(540, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 12)
        Me.Label30.TabIndex = 5901
        Me.Label30.Text = "Short Amt"
        '
        'TxtTotalDedc
        '
        Me.TxtTotalDedc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtTotalDedc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalDedc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalDedc.Enabled = False
        Me.TxtTotalDedc.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalDedc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalDedc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalDedc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalDedc.Location = New System.Drawing.Point(791, 95)
        Me.TxtTotalDedc.MyText = Nothing
        Me.TxtTotalDedc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalDedc.Name = "TxtTotalDedc"
        Me.TxtTotalDedc.SecurityCode = Nothing
        Me.TxtTotalDedc.Size = New System.Drawing.Size(84, 22)
        Me.TxtTotalDedc.TabIndex = 5900
        '
        'TxtExpiredAmt
        '
        Me.TxtExpiredAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtExpiredAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtExpiredAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtExpiredAmt.Enabled = False
        Me.TxtExpiredAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtExpiredAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtExpiredAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtExpiredAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtExpiredAmt.Location = New System.Drawing.Point(708, 95)
        Me.TxtExpiredAmt.MyText = Nothing
        Me.TxtExpiredAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtExpiredAmt.Name = "TxtExpiredAmt"
        Me.TxtExpiredAmt.SecurityCode = Nothing
        Me.TxtExpiredAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtExpiredAmt.TabIndex = 5899
        '
        'TxtDemageAmt
        '
        Me.TxtDemageAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtDemageAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDemageAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDemageAmt.Enabled = False
        Me.TxtDemageAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDemageAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDemageAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDemageAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDemageAmt.Location = New System.Drawing.Point(625, 95)
        Me.TxtDemageAmt.MyText = Nothing
        Me.TxtDemageAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDemageAmt.Name = "TxtDemageAmt"
        Me.TxtDemageAmt.SecurityCode = Nothing
        Me.TxtDemageAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtDemageAmt.TabIndex = 5898
        '
        'TxtShortAmt
        '
        Me.TxtShortAmt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtShortAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtShortAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtShortAmt.Enabled = False
        Me.TxtShortAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtShortAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtShortAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtShortAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtShortAmt.Location = New System.Drawing.Point(542, 95)
        Me.TxtShortAmt.MyText = Nothing
        Me.TxtShortAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtShortAmt.Name = "TxtShortAmt"
        Me.TxtShortAmt.SecurityCode = Nothing
        Me.TxtShortAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtShortAmt.TabIndex = 5897
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(214, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 12)
        Me.Label29.TabIndex = 5895
        Me.Label29.Text = "Short Qty"
        '
        'TxtShortQty
        '
        Me.TxtShortQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtShortQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtShortQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtShortQty.Enabled = False
        Me.TxtShortQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtShortQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtShortQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtShortQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtShortQty.Location = New System.Drawing.Point(211, 95)
        Me.TxtShortQty.MyText = Nothing
        Me.TxtShortQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtShortQty.Name = "TxtShortQty"
        Me.TxtShortQty.SecurityCode = Nothing
        Me.TxtShortQty.Size = New System.Drawing.Size(84, 22)
        Me.TxtShortQty.TabIndex = 5896
        '
        'LblNetPayable
        '
        Me.LblNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNetPayable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNetPayable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblNetPayable.Location = New System.Drawing.Point(891, 136)
        Me.LblNetPayable.Name = "LblNetPayable"
        Me.LblNetPayable.Size = New System.Drawing.Size(126, 24)
        Me.LblNetPayable.TabIndex = 5874
        Me.LblNetPayable.Text = "0.00"
        Me.LblNetPayable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtOtherCharges
        '
        Me.TxtOtherCharges.AccessibleDescription = ""
        Me.TxtOtherCharges.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOtherCharges.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtOtherCharges.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtOtherCharges.EnterColor = System.Drawing.Color.Empty
        Me.TxtOtherCharges.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtOtherCharges.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOtherCharges.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOtherCharges.Location = New System.Drawing.Point(804, 136)
        Me.TxtOtherCharges.MaxLength = 14
        Me.TxtOtherCharges.MyText = Nothing
        Me.TxtOtherCharges.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOtherCharges.Name = "TxtOtherCharges"
        Me.TxtOtherCharges.SecurityCode = Nothing
        Me.TxtOtherCharges.Size = New System.Drawing.Size(89, 22)
        Me.TxtOtherCharges.TabIndex = 48
        Me.TxtOtherCharges.Tag = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(808, 121)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 12)
        Me.Label28.TabIndex = 5894
        Me.Label28.Text = "Other (-)"
        '
        'TxtFreightAmt
        '
        Me.TxtFreightAmt.AccessibleDescription = ""
        Me.TxtFreightAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFreightAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFreightAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFreightAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtFreightAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFreightAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFreightAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFreightAmt.Location = New System.Drawing.Point(711, 136)
        Me.TxtFreightAmt.MaxLength = 14
        Me.TxtFreightAmt.MyText = Nothing
        Me.TxtFreightAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFreightAmt.Name = "TxtFreightAmt"
        Me.TxtFreightAmt.SecurityCode = Nothing
        Me.TxtFreightAmt.Size = New System.Drawing.Size(94, 22)
        Me.TxtFreightAmt.TabIndex = ClmNo_IGSTAmt
        Me.TxtFreightAmt.Tag = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(715, 121)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 12)
        Me.Label27.TabIndex = 5892
        Me.Label27.Text = "Freight Amt(+)"
        '
        'TxtTradeDisc
        '
        Me.TxtTradeDisc.AccessibleDescription = ""
        Me.TxtTradeDisc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtTradeDisc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTradeDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTradeDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTradeDisc.Enabled = False
        Me.TxtTradeDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTradeDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTradeDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.Location = New System.Drawing.Point(128, 136)
        Me.TxtTradeDisc.MaxLength = 14
        Me.TxtTradeDisc.MyText = Nothing
        Me.TxtTradeDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.Name = "TxtTradeDisc"
        Me.TxtTradeDisc.SecurityCode = Nothing
        Me.TxtTradeDisc.Size = New System.Drawing.Size(84, 22)
        Me.TxtTradeDisc.TabIndex = ClmNo_CGSTAmt
        Me.TxtTradeDisc.Tag = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(141, 121)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 12)
        Me.Label26.TabIndex = 5890
        Me.Label26.Text = "Disc.Amt(-)"
        '
        'LblOrderStatus
        '
        Me.LblOrderStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrderStatus.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrderStatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblOrderStatus.Location = New System.Drawing.Point(715, 28)
        Me.LblOrderStatus.Name = "LblOrderStatus"
        Me.LblOrderStatus.Size = New System.Drawing.Size(129, 38)
        Me.LblOrderStatus.TabIndex = 5887
        Me.LblOrderStatus.Text = "PENDING"
        Me.LblOrderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(458, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(79, 12)
        Me.Label23.TabIndex = 5885
        Me.Label23.Text = "Remaining Qty"
        '
        'TxtRemQty
        '
        Me.TxtRemQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtRemQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtRemQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemQty.Enabled = False
        Me.TxtRemQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRemQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemQty.Location = New System.Drawing.Point(459, 95)
        Me.TxtRemQty.MyText = Nothing
        Me.TxtRemQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemQty.Name = "TxtRemQty"
        Me.TxtRemQty.SecurityCode = Nothing
        Me.TxtRemQty.Size = New System.Drawing.Size(84, 22)
        Me.TxtRemQty.TabIndex = 5886
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(296, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 12)
        Me.Label22.TabIndex = 5883
        Me.Label22.Text = "Demage Qty"
        '
        'TxtDemageQty
        '
        Me.TxtDemageQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtDemageQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDemageQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDemageQty.Enabled = False
        Me.TxtDemageQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtDemageQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDemageQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDemageQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDemageQty.Location = New System.Drawing.Point(294, 95)
        Me.TxtDemageQty.MyText = Nothing
        Me.TxtDemageQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDemageQty.Name = "TxtDemageQty"
        Me.TxtDemageQty.SecurityCode = Nothing
        Me.TxtDemageQty.Size = New System.Drawing.Size(83, 22)
        Me.TxtDemageQty.TabIndex = 5884
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(374, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 12)
        Me.Label21.TabIndex = 5881
        Me.Label21.Text = "Expired Qty"
        '
        'TxtExpiredQty
        '
        Me.TxtExpiredQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtExpiredQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtExpiredQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtExpiredQty.Enabled = False
        Me.TxtExpiredQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtExpiredQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtExpiredQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtExpiredQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtExpiredQty.Location = New System.Drawing.Point(376, 95)
        Me.TxtExpiredQty.MyText = Nothing
        Me.TxtExpiredQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtExpiredQty.Name = "TxtExpiredQty"
        Me.TxtExpiredQty.SecurityCode = Nothing
        Me.TxtExpiredQty.Size = New System.Drawing.Size(84, 22)
        Me.TxtExpiredQty.TabIndex = 5882
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(126, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 12)
        Me.Label18.TabIndex = 5879
        Me.Label18.Text = "Received Qty"
        '
        'TxtRecvQty
        '
        Me.TxtRecvQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtRecvQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtRecvQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvQty.Enabled = False
        Me.TxtRecvQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvQty.Location = New System.Drawing.Point(128, 95)
        Me.TxtRecvQty.MyText = Nothing
        Me.TxtRecvQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRecvQty.Name = "TxtRecvQty"
        Me.TxtRecvQty.SecurityCode = Nothing
        Me.TxtRecvQty.Size = New System.Drawing.Size(84, 22)
        Me.TxtRecvQty.TabIndex = 5880
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label17.Location = New System.Drawing.Point(2, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 13)
        Me.Label17.TabIndex = 5878
        Me.Label17.Text = "Calculation Summary:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(ClmNo_CGST, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 12)
        Me.Label1.TabIndex = 5876
        Me.Label1.Text = "Order Qty"
        '
        'TxtOrdQty
        '
        Me.TxtOrdQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtOrdQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtOrdQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtOrdQty.Enabled = False
        Me.TxtOrdQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtOrdQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtOrdQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOrdQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOrdQty.Location = New System.Drawing.Point(ClmNo_IGST, 95)
        Me.TxtOrdQty.MyText = Nothing
        Me.TxtOrdQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOrdQty.Name = "TxtOrdQty"
        Me.TxtOrdQty.SecurityCode = Nothing
        Me.TxtOrdQty.Size = New System.Drawing.Size(84, 22)
        Me.TxtOrdQty.TabIndex = 5877
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(892, 159)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(125, 2)
        Me.Label34.TabIndex = 5875
        '
        'LblTotalBV
        '
        Me.LblTotalBV.AutoSize = True
        Me.LblTotalBV.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(881, 100)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalBV.TabIndex = 595
        Me.LblTotalBV.Text = "Total B.V."
        Me.LblTotalBV.Visible = False
        '
        'LblVerticalLine
        '
        Me.LblVerticalLine.BackColor = System.Drawing.Color.Transparent
        Me.LblVerticalLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblVerticalLine.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVerticalLine.Location = New System.Drawing.Point(2, 70)
        Me.LblVerticalLine.Name = "LblVerticalLine"
        Me.LblVerticalLine.Size = New System.Drawing.Size(1134, 1)
        Me.LblVerticalLine.TabIndex = 5873
        '
        'TxtTotKitBv
        '
        Me.TxtTotKitBv.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotKitBv.Location = New System.Drawing.Point(985, 93)
        Me.TxtTotKitBv.MyText = Nothing
        Me.TxtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotKitBv.Name = "TxtTotKitBv"
        Me.TxtTotKitBv.SecurityCode = Nothing
        Me.TxtTotKitBv.Size = New System.Drawing.Size(39, 22)
        Me.TxtTotKitBv.TabIndex = 598
        Me.TxtTotKitBv.Visible = False
        '
        'TxtRemarks
        '
        Me.TxtRemarks.AccessibleDescription = ""
        Me.TxtRemarks.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Location = New System.Drawing.Point(463, 39)
        Me.TxtRemarks.MaxLength = 100
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(246, 22)
        Me.TxtRemarks.TabIndex = 40
        Me.TxtRemarks.Tag = ""
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.Location = New System.Drawing.Point(943, 93)
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(39, 22)
        Me.TxtTotalBV.TabIndex = 596
        Me.TxtTotalBV.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(372, ClmNo_CGSTAmt)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 12)
        Me.Label20.TabIndex = 5871
        Me.Label20.Text = "Remarks"
        '
        'DTPLRDate
        '
        Me.DTPLRDate.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPLRDate.CustomFormat = "dd -MMM- yyy"
        Me.DTPLRDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPLRDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPLRDate.Location = New System.Drawing.Point(240, 39)
        Me.DTPLRDate.Name = "DTPLRDate"
        Me.DTPLRDate.Size = New System.Drawing.Size(123, 21)
        Me.DTPLRDate.TabIndex = 38
        '
        'TxtLRNo
        '
        Me.TxtLRNo.AccessibleDescription = ""
        Me.TxtLRNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLRNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtLRNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtLRNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtLRNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtLRNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtLRNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtLRNo.Location = New System.Drawing.Point(98, 38)
        Me.TxtLRNo.MaxLength = 100
        Me.TxtLRNo.MyText = Nothing
        Me.TxtLRNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtLRNo.Name = "TxtLRNo"
        Me.TxtLRNo.SecurityCode = Nothing
        Me.TxtLRNo.Size = New System.Drawing.Size(84, 22)
        Me.TxtLRNo.TabIndex = 36
        Me.TxtLRNo.Tag = ""
        '
        'CmbTransport
        '
        Me.CmbTransport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTransport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTransport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTransport.FormattingEnabled = True
        Me.CmbTransport.Location = New System.Drawing.Point(463, 13)
        Me.CmbTransport.Name = "CmbTransport"
        Me.CmbTransport.Size = New System.Drawing.Size(246, 21)
        Me.CmbTransport.TabIndex = 34
        '
        'CmbCourier
        '
        Me.CmbCourier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCourier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCourier.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCourier.FormattingEnabled = True
        Me.CmbCourier.Location = New System.Drawing.Point(98, 13)
        Me.CmbCourier.Name = "CmbCourier"
        Me.CmbCourier.Size = New System.Drawing.Size(265, 21)
        Me.CmbCourier.TabIndex = 32
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(185, ClmNo_IGST)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 12)
        Me.Label19.TabIndex = 606
        Me.Label19.Text = "L.R. Date"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, ClmNo_CGST)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(ClmNo_CGST, 12)
        Me.Label15.TabIndex = 605
        Me.Label15.Text = "L.R. No."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(372, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 12)
        Me.Label10.TabIndex = 604
        Me.Label10.Text = "Select Transport"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 12)
        Me.Label9.TabIndex = 603
        Me.Label9.Text = "Select Courier"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(ClmNo_IGST, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(ClmNo_IGST, 12)
        Me.Label11.TabIndex = 601
        Me.Label11.Text = "Amount"
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAmount.Enabled = False
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAmount.Location = New System.Drawing.Point(ClmNo_IGST, 136)
        Me.TxtAmount.MyText = Nothing
        Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.SecurityCode = Nothing
        Me.TxtAmount.Size = New System.Drawing.Size(84, 22)
        Me.TxtAmount.TabIndex = 602
        '
        'TxtRndOff
        '
        Me.TxtRndOff.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRndOff.Enabled = False
        Me.TxtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.TxtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRndOff.Location = New System.Drawing.Point(434, 136)
        Me.TxtRndOff.MyText = Nothing
        Me.TxtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRndOff.Name = "TxtRndOff"
        Me.TxtRndOff.SecurityCode = Nothing
        Me.TxtRndOff.Size = New System.Drawing.Size(56, 22)
        Me.TxtRndOff.TabIndex = 279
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
        Me.TxtNetPayable.Location = New System.Drawing.Point(891, 136)
        Me.TxtNetPayable.MyText = Nothing
        Me.TxtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Name = "TxtNetPayable"
        Me.TxtNetPayable.SecurityCode = Nothing
        Me.TxtNetPayable.Size = New System.Drawing.Size(126, 22)
        Me.TxtNetPayable.TabIndex = 276
        Me.TxtNetPayable.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(889, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 12)
        Me.Label13.TabIndex = 277
        Me.Label13.Text = "Net Payable"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(435, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 12)
        Me.Label14.TabIndex = 278
        Me.Label14.Text = "Rnd. Off"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(310, 567)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 12)
        Me.Label16.TabIndex = 597
        Me.Label16.Text = "Total Kit B.V."
        Me.Label16.Visible = False
        '
        'FrmPurchaseOrderRecv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1249, 621)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmPurchaseOrderRecv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order Receive"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlImg.ResumeLayout(False)
        Me.PnlAmount.ResumeLayout(False)
        Me.PnlAmount.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
