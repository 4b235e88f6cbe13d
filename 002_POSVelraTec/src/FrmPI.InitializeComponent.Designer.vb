Partial Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPI))
        Me.components = New System.ComponentModel.Container()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtTotalTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LVItem = New System.Windows.Forms.ListView()
        Me.ClmHdrProdCode = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrProdName = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrPRate = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrMRP = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrDP = New System.Windows.Forms.ColumnHeader()
        Me.TxtTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTaxPer = New NewTexBoxControl.BISPLTextBox()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox()
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblNetPayable = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox()
        Me.TxtSType = New NewTexBoxControl.BISPLTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtDP = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBarcode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtMRP = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtCashDiscAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtTotalAmount = New NewTexBoxControl.BISPLTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtRndOff = New NewTexBoxControl.BISPLTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtTradeDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtAmount = New NewTexBoxControl.BISPLTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDiscAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtDiscPer = New NewTexBoxControl.BISPLTextBox()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblPartyNm = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRefNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtProdCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbBarcode = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtQty = New NewTexBoxControl.BISPLTextBox()
        Me.TxtPurRate = New NewTexBoxControl.BISPLTextBox()
        Me.GridData = New FlexCell.Grid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtDiscLessAmt = New NewTexBoxControl.BISPLTextBox()
        Me.PnlAmtSmmryBrdr = New System.Windows.Forms.Panel()
        Me.PnlHdr = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtSupplierName = New NewTexBoxControl.BISPLTextBox()
        Me.TxtSuppCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtInvNo = New NewTexBoxControl.BISPLTextBox()
        Me.CmbTaxType = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtOtherCharges = New NewTexBoxControl.BISPLTextBox()
        Me.TxtFreightAmt = New NewTexBoxControl.BISPLTextBox()
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.Controls.Add(Me.Label19)
        Me.PnlBorder.Controls.Add(Me.Label18)
        Me.PnlBorder.Controls.Add(Me.TxtTotalTaxAmt)
        Me.PnlBorder.Controls.Add(Me.LVItem)
        Me.PnlBorder.Controls.Add(Me.TxtTotalAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTaxAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTaxPer)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
        Me.PnlBorder.Controls.Add(Me.CmbBatchNo)
        Me.PnlBorder.Controls.Add(Me.Label42)
        Me.PnlBorder.Controls.Add(Me.Label31)
        Me.PnlBorder.Controls.Add(Me.TxtTotalQty)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.LblNetPayable)
        Me.PnlBorder.Controls.Add(Me.Label37)
        Me.PnlBorder.Controls.Add(Me.Label36)
        Me.PnlBorder.Controls.Add(Me.Label35)
        Me.PnlBorder.Controls.Add(Me.Label12)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.BtnClear)
        Me.PnlBorder.Controls.Add(Me.Label34)
        Me.PnlBorder.Controls.Add(Me.Label33)
        Me.PnlBorder.Controls.Add(Me.TxtCashDiscPer)
        Me.PnlBorder.Controls.Add(Me.TxtSType)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.TxtDP)
        Me.PnlBorder.Controls.Add(Me.TxtBarcode)
        Me.PnlBorder.Controls.Add(Me.TxtMRP)
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.Label32)
        Me.PnlBorder.Controls.Add(Me.Label29)
        Me.PnlBorder.Controls.Add(Me.TxtNetPayable)
        Me.PnlBorder.Controls.Add(Me.Label28)
        Me.PnlBorder.Controls.Add(Me.TxtCashDiscAmt)
        Me.PnlBorder.Controls.Add(Me.Label27)
        Me.PnlBorder.Controls.Add(Me.TxtTotalAmount)
        Me.PnlBorder.Controls.Add(Me.Label26)
        Me.PnlBorder.Controls.Add(Me.TxtRndOff)
        Me.PnlBorder.Controls.Add(Me.Label22)
        Me.PnlBorder.Controls.Add(Me.TxtTradeDisc)
        Me.PnlBorder.Controls.Add(Me.Label21)
        Me.PnlBorder.Controls.Add(Me.TxtAmount)
        Me.PnlBorder.Controls.Add(Me.Label16)
        Me.PnlBorder.Controls.Add(Me.TxtAmt)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.TxtDiscAmt)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.TxtDiscPer)
        Me.PnlBorder.Controls.Add(Me.BtnAdd)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnReset)
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.DTPDate)
        Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.LblPartyNm)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtRefNo)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.TxtProdCode)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.CmbBarcode)
        Me.PnlBorder.Controls.Add(Me.Label17)
        Me.PnlBorder.Controls.Add(Me.TxtQty)
        Me.PnlBorder.Controls.Add(Me.TxtPurRate)
        Me.PnlBorder.Controls.Add(Me.GridData)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.Label30)
        Me.PnlBorder.Controls.Add(Me.TxtDiscLessAmt)
        Me.PnlBorder.Controls.Add(Me.Label24)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.TxtSupplierName)
        Me.PnlBorder.Controls.Add(Me.TxtSuppCode)
        Me.PnlBorder.Controls.Add(Me.Label20)
        Me.PnlBorder.Controls.Add(Me.Label23)
        Me.PnlBorder.Controls.Add(Me.TxtInvNo)
        Me.PnlBorder.Controls.Add(Me.CmbTaxType)
        Me.PnlBorder.Controls.Add(Me.Label47)
        Me.PnlBorder.Controls.Add(Me.TxtOtherCharges)
        Me.PnlBorder.Controls.Add(Me.TxtFreightAmt)
        Me.PnlBorder.Controls.Add(Me.PnlAmtSmmryBrdr)
        Me.PnlBorder.Controls.Add(Me.PnlHdr)
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1018, 619)
        Me.PnlBorder.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(150, 217)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 12)
        Me.Label19.TabIndex = 20001
        Me.Label19.Text = "Tax (%) & Amt.:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(510, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 12)
        Me.Label18.TabIndex = 20002
        Me.Label18.Text = "Total Amt.:"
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
        Me.TxtTotalTaxAmt.Location = New System.Drawing.Point(467, 507)
        Me.TxtTotalTaxAmt.MaxLength = 1000
        Me.TxtTotalTaxAmt.MyText = Nothing
        Me.TxtTotalTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Name = "TxtTotalTaxAmt"
        Me.TxtTotalTaxAmt.SecurityCode = Nothing
        Me.TxtTotalTaxAmt.Size = New System.Drawing.Size(76, 22)
        Me.TxtTotalTaxAmt.TabIndex = 15194
        Me.TxtTotalTaxAmt.Tag = "Barcode"
        '
        'LVItem
        '
        Me.LVItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmHdrProdCode, Me.ClmHdrProdName, Me.ClmHdrPRate, Me.ClmHdrMRP, Me.ClmHdrDP})
        Me.LVItem.BackColor = System.Drawing.SystemColors.Info
        Me.LVItem.FullRowSelect = True
        Me.LVItem.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVItem.Location = New System.Drawing.Point(288, 166)
        Me.LVItem.Name = "LVItem"
        Me.LVItem.Size = New System.Drawing.Size(442, 1)
        Me.LVItem.TabIndex = 5821
        Me.LVItem.UseCompatibleStateImageBehavior = False
        Me.LVItem.View = System.Windows.Forms.View.Details
        '
        'ClmHdrProdCode
        '
        Me.ClmHdrProdCode.Text = "Prod Code"
        Me.ClmHdrProdCode.Width = 0
        '
        'ClmHdrProdName
        '
        Me.ClmHdrProdName.Text = "Product Name"
        Me.ClmHdrProdName.Width = 418
        '
        'ClmHdrPRate
        '
        Me.ClmHdrPRate.Text = "P.Rate"
        Me.ClmHdrPRate.Width = 0
        '
        'ClmHdrMRP
        '
        Me.ClmHdrMRP.Text = "MRP"
        Me.ClmHdrMRP.Width = 0
        '
        'ClmHdrDP
        '
        Me.ClmHdrDP.Text = "DP"
        Me.ClmHdrDP.Width = 0
        '
        'TxtTotalAmt
        '
        Me.TxtTotalAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmt.Enabled = False
        Me.TxtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmt.Location = New System.Drawing.Point(580, 212)
        Me.TxtTotalAmt.MaxLength = 1000
        Me.TxtTotalAmt.MyText = Nothing
        Me.TxtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.Name = "TxtTotalAmt"
        Me.TxtTotalAmt.SecurityCode = Nothing
        Me.TxtTotalAmt.Size = New System.Drawing.Size(103, 22)
        Me.TxtTotalAmt.TabIndex = 15199
        Me.TxtTotalAmt.Tag = "Barcode"
        Me.TxtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(531, 151)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 12)
        Me.Label42.TabIndex = 20016
        Me.Label42.Text = "Batch No.:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(185, 493)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 5814
        Me.Label31.Text = "Total Qty"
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
        Me.TxtTotalQty.Location = New System.Drawing.Point(180, 507)
        Me.TxtTotalQty.MaxLength = 1000
        Me.TxtTotalQty.MyText = Nothing
        Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.Name = "TxtTotalQty"
        Me.TxtTotalQty.SecurityCode = Nothing
        Me.TxtTotalQty.Size = New System.Drawing.Size(60, 22)
        Me.TxtTotalQty.TabIndex = 5813
        Me.TxtTotalQty.Tag = "Barcode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(250, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.TabIndex = 20019
        Me.Label8.Text = "DP:"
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
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(350, 536)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 12)
        Me.Label14.TabIndex = 20021
        Me.Label14.Text = "Freight Amt(+)"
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
        Me.Label36.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(445, 536)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 12)
        Me.Label36.TabIndex = 20023
        Me.Label36.Text = "Other Charges(-)"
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
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(819, -1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 12)
        Me.Label12.TabIndex = 5828
        Me.Label12.Text = "P.StateCode"
        Me.Label12.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(26, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 12)
        Me.Label10.TabIndex = 20026
        Me.Label10.Text = "Supplier:"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Image = CType(resources.GetObject("BtnClear.Image"), System.Drawing.Image)
        Me.BtnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(743, 211)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(60, 24)
        Me.BtnClear.TabIndex = 80
        Me.BtnClear.Text = "C&lear"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClear.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnClear, "Clear - (Alt+L)")
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(218, 572)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 2)
        Me.Label34.TabIndex = 5824
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 536)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 12)
        Me.Label33.TabIndex = 5823
        Me.Label33.Text = "Disc. (%)"
        '
        'TxtCashDiscPer
        '
        Me.TxtCashDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCashDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCashDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCashDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Location = New System.Drawing.Point(2, 551)
        Me.TxtCashDiscPer.MaxLength = 5
        Me.TxtCashDiscPer.MyText = "Discount"
        Me.TxtCashDiscPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Name = "TxtCashDiscPer"
        Me.TxtCashDiscPer.SecurityCode = Nothing
        Me.TxtCashDiscPer.Size = New System.Drawing.Size(59, 22)
        Me.TxtCashDiscPer.TabIndex = 68
        Me.TxtCashDiscPer.Tag = "CashDiscPer"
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
        Me.TxtSType.Location = New System.Drawing.Point(110, 146)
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(54, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 12)
        Me.Label11.TabIndex = 5819
        Me.Label11.Text = "Barcode:"
        '
        'TxtDP
        '
        Me.TxtDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDP.Enabled = False
        Me.TxtDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDP.Location = New System.Drawing.Point(288, 172)
        Me.TxtDP.MaxLength = 10
        Me.TxtDP.MyText = Nothing
        Me.TxtDP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.Name = "TxtDP"
        Me.TxtDP.SecurityCode = Nothing
        Me.TxtDP.Size = New System.Drawing.Size(77, 22)
        Me.TxtDP.TabIndex = 31
        Me.TxtDP.Tag = "DP"
        '
        'TxtBarcode
        '
        Me.TxtBarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBarcode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBarcode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtBarcode.EnterColor = System.Drawing.Color.Empty
        Me.TxtBarcode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtBarcode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBarcode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Location = New System.Drawing.Point(125, 146)
        Me.TxtBarcode.MaxLength = 100
        Me.TxtBarcode.MyText = Nothing
        Me.TxtBarcode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.SecurityCode = Nothing
        Me.TxtBarcode.Size = New System.Drawing.Size(94, 22)
        Me.TxtBarcode.TabIndex = 23
        Me.TxtBarcode.Tag = "ProductName"
        '
        'TxtMRP
        '
        Me.TxtMRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtMRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtMRP.Enabled = False
        Me.TxtMRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtMRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtMRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtMRP.Location = New System.Drawing.Point(545, 224)
        Me.TxtMRP.MaxLength = 10
        Me.TxtMRP.MyText = Nothing
        Me.TxtMRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.SecurityCode = Nothing
        Me.TxtMRP.Size = New System.Drawing.Size(39, 22)
        Me.TxtMRP.TabIndex = 29
        Me.TxtMRP.Tag = "MRP"
        Me.TxtMRP.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(513, 229)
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
        Me.Label32.Location = New System.Drawing.Point(540, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 12)
        Me.Label32.TabIndex = 20037
        Me.Label32.Text = "Inv. No.:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(228, 532)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(105, 16)
        Me.Label29.TabIndex = 5810
        Me.Label29.Text = "NET PAYABLE"
        Me.ToolTip1.SetToolTip(Me.Label29, "Net Payable Amount")
        '
        'TxtNetPayable
        '
        Me.TxtNetPayable.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtNetPayable.Enabled = False
        Me.TxtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Location = New System.Drawing.Point(217, 551)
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
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(58, 536)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 12)
        Me.Label28.TabIndex = 5808
        Me.Label28.Text = "Cash Disc.(-)"
        '
        'TxtCashDiscAmt
        '
        Me.TxtCashDiscAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCashDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCashDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCashDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCashDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Location = New System.Drawing.Point(59, 551)
        Me.TxtCashDiscAmt.MaxLength = 1000
        Me.TxtCashDiscAmt.MyText = Nothing
        Me.TxtCashDiscAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Name = "TxtCashDiscAmt"
        Me.TxtCashDiscAmt.SecurityCode = Nothing
        Me.TxtCashDiscAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtCashDiscAmt.TabIndex = 70
        Me.TxtCashDiscAmt.Tag = "Barcode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(660, 492)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 12)
        Me.Label27.TabIndex = 5806
        Me.Label27.Text = "Total Amount"
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTotalAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalAmount.Enabled = False
        Me.TxtTotalAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalAmount.Location = New System.Drawing.Point(660, 507)
        Me.TxtTotalAmount.MaxLength = 1000
        Me.TxtTotalAmount.MyText = Nothing
        Me.TxtTotalAmount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.SecurityCode = Nothing
        Me.TxtTotalAmount.Size = New System.Drawing.Size(81, 22)
        Me.TxtTotalAmount.TabIndex = 5805
        Me.TxtTotalAmount.Tag = "Barcode"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(616, 492)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 12)
        Me.Label26.TabIndex = 5804
        Me.Label26.Text = "Rnd Off"
        Me.ToolTip1.SetToolTip(Me.Label26, "Round Off")
        '
        'TxtRndOff
        '
        Me.TxtRndOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRndOff.Enabled = False
        Me.TxtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.TxtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRndOff.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRndOff.Location = New System.Drawing.Point(616, 507)
        Me.TxtRndOff.MaxLength = 1000
        Me.TxtRndOff.MyText = Nothing
        Me.TxtRndOff.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.Name = "TxtRndOff"
        Me.TxtRndOff.SecurityCode = Nothing
        Me.TxtRndOff.Size = New System.Drawing.Size(45, 22)
        Me.TxtRndOff.TabIndex = 5803
        Me.TxtRndOff.Tag = "Barcode"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(321, 492)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 12)
        Me.Label22.TabIndex = 5800
        Me.Label22.Text = "Trade Disc.(-)"
        '
        'TxtTradeDisc
        '
        Me.TxtTradeDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTradeDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTradeDisc.Enabled = False
        Me.TxtTradeDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTradeDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTradeDisc.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTradeDisc.Location = New System.Drawing.Point(321, 507)
        Me.TxtTradeDisc.MaxLength = 1000
        Me.TxtTradeDisc.MyText = Nothing
        Me.TxtTradeDisc.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.Name = "TxtTradeDisc"
        Me.TxtTradeDisc.SecurityCode = Nothing
        Me.TxtTradeDisc.Size = New System.Drawing.Size(73, 22)
        Me.TxtTradeDisc.TabIndex = 5799
        Me.TxtTradeDisc.Tag = "Barcode"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(239, 492)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 12)
        Me.Label21.TabIndex = 5798
        Me.Label21.Text = "Amount"
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtAmount.Enabled = False
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmount.Location = New System.Drawing.Point(239, 507)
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
        Me.Label16.Location = New System.Drawing.Point(569, 177)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 12)
        Me.Label16.TabIndex = 5791
        Me.Label16.Text = "Amount:"
        '
        'TxtAmt
        '
        Me.TxtAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtAmt.Enabled = False
        Me.TxtAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmt.Location = New System.Drawing.Point(624, 172)
        Me.TxtAmt.MaxLength = 1000
        Me.TxtAmt.MyText = Nothing
        Me.TxtAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.SecurityCode = Nothing
        Me.TxtAmt.Size = New System.Drawing.Size(105, 22)
        Me.TxtAmt.TabIndex = 41
        Me.TxtAmt.Tag = "Barcode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(309, 229)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 5789
        Me.Label6.Text = "Disc. Amt.:"
        Me.Label6.Visible = False
        '
        'TxtDiscAmt
        '
        Me.TxtDiscAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDiscAmt.Enabled = False
        Me.TxtDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscAmt.Location = New System.Drawing.Point(485, 172)
        Me.TxtDiscAmt.MaxLength = 1000
        Me.TxtDiscAmt.MyText = Nothing
        Me.TxtDiscAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.Name = "TxtDiscAmt"
        Me.TxtDiscAmt.SecurityCode = Nothing
        Me.TxtDiscAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtDiscAmt.TabIndex = 39
        Me.TxtDiscAmt.Tag = "Barcode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(371, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 24)
        Me.Label4.TabIndex = 5787
        Me.Label4.Text = "Disc.(%) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&& Amt.:"
        '
        'TxtDiscPer
        '
        Me.TxtDiscPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDiscPer.Enabled = False
        Me.TxtDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiscPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscPer.Location = New System.Drawing.Point(435, 172)
        Me.TxtDiscPer.MaxLength = 5
        Me.TxtDiscPer.MyText = "Discount"
        Me.TxtDiscPer.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.Name = "TxtDiscPer"
        Me.TxtDiscPer.SecurityCode = Nothing
        Me.TxtDiscPer.Size = New System.Drawing.Size(46, 22)
        Me.TxtDiscPer.TabIndex = 37
        Me.TxtDiscPer.Tag = "Barcode"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(689, 211)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(52, 24)
        Me.BtnAdd.TabIndex = 51
        Me.BtnAdd.Tag = "  &ADD"
        Me.BtnAdd.Text = "  &ADD"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnAdd, "ADD Product- (Alt+A)")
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(12, 119)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 12)
        Me.Label15.TabIndex = 5785
        Me.Label15.Text = "PRODUCT DETAIL"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(335, 40)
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
        Me.DTPDate.Location = New System.Drawing.Point(394, 37)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(130, 21)
        Me.DTPDate.TabIndex = 13
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.Enabled = False
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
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
        Me.LblPartyNm.Size = New System.Drawing.Size(37, 12)
        Me.LblPartyNm.TabIndex = 5777
        Me.LblPartyNm.Text = "Party:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 12)
        Me.Label7.TabIndex = 5772
        Me.Label7.Text = "Ref. No.:"
        '
        'TxtRefNo
        '
        Me.TxtRefNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Location = New System.Drawing.Point(111, 36)
        Me.TxtRefNo.MaxLength = 10
        Me.TxtRefNo.MyText = Nothing
        Me.TxtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.SecurityCode = Nothing
        Me.TxtRefNo.Size = New System.Drawing.Size(108, 22)
        Me.TxtRefNo.TabIndex = 11
        Me.TxtRefNo.Tag = "RefNo"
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
        Me.TxtProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtProdCode.Enabled = False
        Me.TxtProdCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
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
        Me.CmbBarcode.Size = New System.Drawing.Size(39, 21)
        Me.CmbBarcode.TabIndex = 33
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
        Me.TxtQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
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
        Me.TxtPurRate.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPurRate.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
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
        Me.TxtPurRate.Size = New System.Drawing.Size(39, 22)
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
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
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
        Me.TxtRemarks.Size = New System.Drawing.Size(413, 22)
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
        Me.TxtDiscLessAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtDiscLessAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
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
        Me.TxtDiscLessAmt.TabIndex = 40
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
        Me.PnlHdr.Location = New System.Drawing.Point(-1, -16)
        Me.PnlHdr.Name = "PnlHdr"
        Me.PnlHdr.Size = New System.Drawing.Size(813, 255)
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
        Me.TxtSupplierName.Location = New System.Drawing.Point(111, 11)
        Me.TxtSupplierName.MaxLength = 100
        Me.TxtSupplierName.MyText = Nothing
        Me.TxtSupplierName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSupplierName.Name = "TxtSupplierName"
        Me.TxtSupplierName.SecurityCode = Nothing
        Me.TxtSupplierName.Size = New System.Drawing.Size(413, 22)
        Me.TxtSupplierName.TabIndex = 5
        Me.TxtSupplierName.Tag = "PartyName"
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
        Me.TxtSuppCode.Location = New System.Drawing.Point(867, 11)
        Me.TxtSuppCode.MyText = Nothing
        Me.TxtSuppCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSuppCode.Name = "TxtSuppCode"
        Me.TxtSuppCode.SecurityCode = Nothing
        Me.TxtSuppCode.Size = New System.Drawing.Size(84, 22)
        Me.TxtSuppCode.TabIndex = 5854
        Me.TxtSuppCode.Tag = "PartyCode"
        Me.TxtSuppCode.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(660, 455)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 12)
        Me.Label20.TabIndex = 20087
        Me.Label20.Text = "Delete Row"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(467, 492)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 12)
        Me.Label23.TabIndex = 20088
        Me.Label23.Text = "Total Tax Amt"
        '
        'TxtInvNo
        '
        Me.TxtInvNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtInvNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtInvNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtInvNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtInvNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtInvNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtInvNo.Location = New System.Drawing.Point(610, 11)
        Me.TxtInvNo.MaxLength = 30
        Me.TxtInvNo.MyText = Nothing
        Me.TxtInvNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtInvNo.Name = "TxtInvNo"
        Me.TxtInvNo.SecurityCode = Nothing
        Me.TxtInvNo.Size = New System.Drawing.Size(120, 22)
        Me.TxtInvNo.TabIndex = 20089
        '
        'CmbTaxType
        '
        Me.CmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTaxType.FormattingEnabled = True
        Me.CmbTaxType.Location = New System.Drawing.Point(610, 36)
        Me.CmbTaxType.Name = "CmbTaxType"
        Me.CmbTaxType.Size = New System.Drawing.Size(120, 21)
        Me.CmbTaxType.TabIndex = 10
        Me.CmbTaxType.Tag = "BillType"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(540, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 12)
        Me.Label47.TabIndex = 20091
        Me.Label47.Text = "Tax Type:"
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
        Me.TxtOtherCharges.Location = New System.Drawing.Point(445, 551)
        Me.TxtOtherCharges.MaxLength = 14
        Me.TxtOtherCharges.MyText = Nothing
        Me.TxtOtherCharges.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOtherCharges.Name = "TxtOtherCharges"
        Me.TxtOtherCharges.SecurityCode = Nothing
        Me.TxtOtherCharges.Size = New System.Drawing.Size(90, 22)
        Me.TxtOtherCharges.TabIndex = 48
        Me.TxtOtherCharges.Tag = ""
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
        Me.TxtFreightAmt.Location = New System.Drawing.Point(350, 551)
        Me.TxtFreightAmt.MaxLength = 14
        Me.TxtFreightAmt.MyText = Nothing
        Me.TxtFreightAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFreightAmt.Name = "TxtFreightAmt"
        Me.TxtFreightAmt.SecurityCode = Nothing
        Me.TxtFreightAmt.Size = New System.Drawing.Size(90, 22)
        Me.TxtFreightAmt.TabIndex = 46
        Me.TxtFreightAmt.Tag = ""
        '
        'FrmPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmPI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Invoice"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
