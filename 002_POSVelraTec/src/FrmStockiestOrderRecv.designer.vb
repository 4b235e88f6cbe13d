Partial Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStockiestOrderRecv))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.PnlAmount = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtTotalAmount = New NewTexBoxControl.BISPLTextBox
        Me.TxtCashAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtWRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtWAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TxtWalletAmt = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxWallet = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtTotalTaxAmt = New NewTexBoxControl.BISPLTextBox
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalRP = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTotalRemQty = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTotalDispQty = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTotalOrdQty = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTotalDiscount = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalBV = New System.Windows.Forms.Label
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.GridDetail = New FlexCell.Grid
        Me.txtTotKitBv = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GridData = New FlexCell.Grid
        Me.PnlExtra = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlBalance = New System.Windows.Forms.Panel
        Me.Lable19 = New System.Windows.Forms.Label
        Me.txtAvalBal = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCrLimit = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBal = New NewTexBoxControl.BISPLTextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.CmbCourier = New System.Windows.Forms.ComboBox
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.PnlAmount.SuspendLayout()
        Me.PnlExtra.SuspendLayout()
        Me.pnlBalance.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(1020, 621)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.Label49)
        Me.pnlControls.Controls.Add(Me.CmbCourier)
        Me.pnlControls.Controls.Add(Me.PnlAmount)
        Me.pnlControls.Controls.Add(Me.TxtTotalRP)
        Me.pnlControls.Controls.Add(Me.LblTotalRP)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.TxtTotalRemQty)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.TxtTotalDispQty)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.TxtTotalOrdQty)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.TxtTotalDiscount)
        Me.pnlControls.Controls.Add(Me.LblTotalBV)
        Me.pnlControls.Controls.Add(Me.BtnCancel)
        Me.pnlControls.Controls.Add(Me.TxtTotalBV)
        Me.pnlControls.Controls.Add(Me.BtnSave)
        Me.pnlControls.Controls.Add(Me.GridDetail)
        Me.pnlControls.Controls.Add(Me.txtTotKitBv)
        Me.pnlControls.Controls.Add(Me.Label16)
        Me.pnlControls.Controls.Add(Me.GridData)
        Me.pnlControls.Location = New System.Drawing.Point(-1, -1)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(1021, 657)
        Me.pnlControls.TabIndex = 1
        '
        'PnlAmount
        '
        Me.PnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmount.Controls.Add(Me.Label6)
        Me.PnlAmount.Controls.Add(Me.TxtTotalAmount)
        Me.PnlAmount.Controls.Add(Me.TxtCashAmt)
        Me.PnlAmount.Controls.Add(Me.Label53)
        Me.PnlAmount.Controls.Add(Me.TxtWRemBal)
        Me.PnlAmount.Controls.Add(Me.Label71)
        Me.PnlAmount.Controls.Add(Me.TxtWAvailBal)
        Me.PnlAmount.Controls.Add(Me.Label70)
        Me.PnlAmount.Controls.Add(Me.TxtWalletAmt)
        Me.PnlAmount.Controls.Add(Me.ChkBxWallet)
        Me.PnlAmount.Controls.Add(Me.Label11)
        Me.PnlAmount.Controls.Add(Me.TxtTotalAmt)
        Me.PnlAmount.Controls.Add(Me.Label12)
        Me.PnlAmount.Controls.Add(Me.TxtTotalTaxAmt)
        Me.PnlAmount.Controls.Add(Me.txtRndOff)
        Me.PnlAmount.Controls.Add(Me.TxtNetPayable)
        Me.PnlAmount.Controls.Add(Me.Label13)
        Me.PnlAmount.Location = New System.Drawing.Point(11, 504)
        Me.PnlAmount.Name = "PnlAmount"
        Me.PnlAmount.Size = New System.Drawing.Size(788, 66)
        Me.PnlAmount.TabIndex = 599
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(371, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 12)
        Me.Label6.TabIndex = 5915
        Me.Label6.Text = "Total Amount"
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmount.Enabled = False
        Me.TxtTotalAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmount.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.Location = New System.Drawing.Point(453, 34)
        Me.TxtTotalAmount.MyText = Nothing
        Me.TxtTotalAmount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.SecurityCode = Nothing
        Me.TxtTotalAmount.Size = New System.Drawing.Size(115, 22)
        Me.TxtTotalAmount.TabIndex = 5916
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
        Me.TxtCashAmt.Location = New System.Drawing.Point(651, 7)
        Me.TxtCashAmt.MaxLength = 1000
        Me.TxtCashAmt.MyText = Nothing
        Me.TxtCashAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.Name = "TxtCashAmt"
        Me.TxtCashAmt.SecurityCode = Nothing
        Me.TxtCashAmt.Size = New System.Drawing.Size(126, 22)
        Me.TxtCashAmt.TabIndex = 5914
        Me.TxtCashAmt.Tag = "Barcode"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(574, 11)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 12)
        Me.Label53.TabIndex = 5913
        Me.Label53.Text = "Cash Amount"
        '
        'TxtWRemBal
        '
        Me.TxtWRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtWRemBal.Enabled = False
        Me.TxtWRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtWRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Location = New System.Drawing.Point(453, 6)
        Me.TxtWRemBal.MaxLength = 10
        Me.TxtWRemBal.MyText = Nothing
        Me.TxtWRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWRemBal.Name = "TxtWRemBal"
        Me.TxtWRemBal.SecurityCode = Nothing
        Me.TxtWRemBal.Size = New System.Drawing.Size(115, 22)
        Me.TxtWRemBal.TabIndex = 5910
        Me.TxtWRemBal.Tag = "ChDDNo"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(371, 10)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(52, 12)
        Me.Label71.TabIndex = 5912
        Me.Label71.Text = "Rem. Bal."
        '
        'TxtWAvailBal
        '
        Me.TxtWAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtWAvailBal.Enabled = False
        Me.TxtWAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtWAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtWAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.Location = New System.Drawing.Point(267, 6)
        Me.TxtWAvailBal.MaxLength = 10
        Me.TxtWAvailBal.MyText = Nothing
        Me.TxtWAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWAvailBal.Name = "TxtWAvailBal"
        Me.TxtWAvailBal.SecurityCode = Nothing
        Me.TxtWAvailBal.Size = New System.Drawing.Size(100, 22)
        Me.TxtWAvailBal.TabIndex = 5909
        Me.TxtWAvailBal.Tag = "ChDDNo"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(197, 10)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(56, 12)
        Me.Label70.TabIndex = 5911
        Me.Label70.Text = "Avail. Bal."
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
        Me.TxtWalletAmt.Location = New System.Drawing.Point(115, 6)
        Me.TxtWalletAmt.MaxLength = 10
        Me.TxtWalletAmt.MyText = Nothing
        Me.TxtWalletAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtWalletAmt.Name = "TxtWalletAmt"
        Me.TxtWalletAmt.SecurityCode = Nothing
        Me.TxtWalletAmt.Size = New System.Drawing.Size(76, 22)
        Me.TxtWalletAmt.TabIndex = 5908
        Me.TxtWalletAmt.Tag = "ChDDNo"
        '
        'ChkBxWallet
        '
        Me.ChkBxWallet.AccessibleName = "W"
        Me.ChkBxWallet.AutoSize = True
        Me.ChkBxWallet.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxWallet.Location = New System.Drawing.Point(6, 9)
        Me.ChkBxWallet.Name = "ChkBxWallet"
        Me.ChkBxWallet.Size = New System.Drawing.Size(98, 16)
        Me.ChkBxWallet.TabIndex = 5907
        Me.ChkBxWallet.Tag = "Wallet"
        Me.ChkBxWallet.Text = "By Wallet (W)"
        Me.ChkBxWallet.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(58, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 12)
        Me.Label11.TabIndex = 601
        Me.Label11.Text = "Amount"
        '
        'TxtTotalAmt
        '
        Me.TxtTotalAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmt.Enabled = False
        Me.TxtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.Location = New System.Drawing.Point(115, 33)
        Me.TxtTotalAmt.MyText = Nothing
        Me.TxtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.Name = "TxtTotalAmt"
        Me.TxtTotalAmt.SecurityCode = Nothing
        Me.TxtTotalAmt.Size = New System.Drawing.Size(76, 22)
        Me.TxtTotalAmt.TabIndex = 602
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(197, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 12)
        Me.Label12.TabIndex = 599
        Me.Label12.Text = "Tax Amount"
        '
        'TxtTotalTaxAmt
        '
        Me.TxtTotalTaxAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalTaxAmt.Enabled = False
        Me.TxtTotalTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalTaxAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Location = New System.Drawing.Point(267, 32)
        Me.TxtTotalTaxAmt.MyText = Nothing
        Me.TxtTotalTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Name = "TxtTotalTaxAmt"
        Me.TxtTotalTaxAmt.SecurityCode = Nothing
        Me.TxtTotalTaxAmt.Size = New System.Drawing.Size(100, 22)
        Me.TxtTotalTaxAmt.TabIndex = 600
        '
        'txtRndOff
        '
        Me.txtRndOff.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRndOff.Enabled = False
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(651, 34)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(38, 22)
        Me.txtRndOff.TabIndex = 279
        '
        'TxtNetPayable
        '
        Me.TxtNetPayable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtNetPayable.Enabled = False
        Me.TxtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Location = New System.Drawing.Point(690, 34)
        Me.TxtNetPayable.MyText = Nothing
        Me.TxtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Name = "TxtNetPayable"
        Me.TxtNetPayable.SecurityCode = Nothing
        Me.TxtNetPayable.Size = New System.Drawing.Size(87, 22)
        Me.TxtNetPayable.TabIndex = 276
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(579, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 12)
        Me.Label13.TabIndex = 277
        Me.Label13.Text = "Net Payable"
        '
        'TxtTotalRP
        '
        Me.TxtTotalRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalRP.Enabled = False
        Me.TxtTotalRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.Location = New System.Drawing.Point(915, 503)
        Me.TxtTotalRP.MyText = Nothing
        Me.TxtTotalRP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.Name = "TxtTotalRP"
        Me.TxtTotalRP.SecurityCode = Nothing
        Me.TxtTotalRP.Size = New System.Drawing.Size(90, 22)
        Me.TxtTotalRP.TabIndex = 630
        Me.TxtTotalRP.Visible = False
        '
        'LblTotalRP
        '
        Me.LblTotalRP.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRP.Location = New System.Drawing.Point(853, 507)
        Me.LblTotalRP.Name = "LblTotalRP"
        Me.LblTotalRP.Size = New System.Drawing.Size(69, 16)
        Me.LblTotalRP.TabIndex = 629
        Me.LblTotalRP.Text = "Total R.P."
        Me.LblTotalRP.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(696, 584)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 633
        Me.Label5.Text = "Total Rem.Qty"
        Me.Label5.Visible = False
        '
        'TxtTotalRemQty
        '
        Me.TxtTotalRemQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRemQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalRemQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalRemQty.Enabled = False
        Me.TxtTotalRemQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRemQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalRemQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRemQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRemQty.Location = New System.Drawing.Point(779, 581)
        Me.TxtTotalRemQty.MyText = Nothing
        Me.TxtTotalRemQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalRemQty.Name = "TxtTotalRemQty"
        Me.TxtTotalRemQty.SecurityCode = Nothing
        Me.TxtTotalRemQty.Size = New System.Drawing.Size(73, 22)
        Me.TxtTotalRemQty.TabIndex = 634
        Me.TxtTotalRemQty.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(696, 558)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 631
        Me.Label4.Text = "Total Disp.Qty"
        Me.Label4.Visible = False
        '
        'TxtTotalDispQty
        '
        Me.TxtTotalDispQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalDispQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalDispQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalDispQty.Enabled = False
        Me.TxtTotalDispQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalDispQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalDispQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalDispQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalDispQty.Location = New System.Drawing.Point(779, 555)
        Me.TxtTotalDispQty.MyText = Nothing
        Me.TxtTotalDispQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalDispQty.Name = "TxtTotalDispQty"
        Me.TxtTotalDispQty.SecurityCode = Nothing
        Me.TxtTotalDispQty.Size = New System.Drawing.Size(73, 22)
        Me.TxtTotalDispQty.TabIndex = 632
        Me.TxtTotalDispQty.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(696, 532)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 629
        Me.Label3.Text = "Total Ord.Qty"
        Me.Label3.Visible = False
        '
        'TxtTotalOrdQty
        '
        Me.TxtTotalOrdQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalOrdQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalOrdQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalOrdQty.Enabled = False
        Me.TxtTotalOrdQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalOrdQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalOrdQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalOrdQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalOrdQty.Location = New System.Drawing.Point(779, 529)
        Me.TxtTotalOrdQty.MyText = Nothing
        Me.TxtTotalOrdQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalOrdQty.Name = "TxtTotalOrdQty"
        Me.TxtTotalOrdQty.SecurityCode = Nothing
        Me.TxtTotalOrdQty.Size = New System.Drawing.Size(73, 22)
        Me.TxtTotalOrdQty.TabIndex = 630
        Me.TxtTotalOrdQty.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(696, 506)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 627
        Me.Label2.Text = "Total Discount"
        Me.Label2.Visible = False
        '
        'TxtTotalDiscount
        '
        Me.TxtTotalDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalDiscount.Enabled = False
        Me.TxtTotalDiscount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalDiscount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalDiscount.Location = New System.Drawing.Point(779, 503)
        Me.TxtTotalDiscount.MyText = Nothing
        Me.TxtTotalDiscount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalDiscount.Name = "TxtTotalDiscount"
        Me.TxtTotalDiscount.SecurityCode = Nothing
        Me.TxtTotalDiscount.Size = New System.Drawing.Size(73, 22)
        Me.TxtTotalDiscount.TabIndex = 628
        Me.TxtTotalDiscount.Visible = False
        '
        'LblTotalBV
        '
        Me.LblTotalBV.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(853, 481)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(73, 16)
        Me.LblTotalBV.TabIndex = 595
        Me.LblTotalBV.Text = "Total B.V."
        Me.LblTotalBV.Visible = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(449, 581)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 626
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalBV.Enabled = False
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.Location = New System.Drawing.Point(915, 477)
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(90, 22)
        Me.TxtTotalBV.TabIndex = 596
        Me.TxtTotalBV.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(384, 581)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(64, 24)
        Me.BtnSave.TabIndex = 625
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
        Me.GridDetail.Location = New System.Drawing.Point(9, 243)
        Me.GridDetail.Name = "GridDetail"
        Me.GridDetail.Rows = 11
        Me.GridDetail.SelectionBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridDetail.Size = New System.Drawing.Size(996, 220)
        Me.GridDetail.TabIndex = 602
        Me.GridDetail.UncheckedImage = CType(resources.GetObject("GridDetail.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.txtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotKitBv.Enabled = False
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtTotKitBv.Location = New System.Drawing.Point(779, 477)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(73, 22)
        Me.txtTotKitBv.TabIndex = 598
        Me.txtTotKitBv.Visible = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(696, 482)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 16)
        Me.Label16.TabIndex = 597
        Me.Label16.Text = "Total Kit B.V."
        Me.Label16.Visible = False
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
        Me.GridData.Location = New System.Drawing.Point(9, 31)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 11
        Me.GridData.SelectionBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Size = New System.Drawing.Size(996, 201)
        Me.GridData.TabIndex = 601
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'PnlExtra
        '
        Me.PnlExtra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlExtra.Controls.Add(Me.Label1)
        Me.PnlExtra.Controls.Add(Me.pnlBalance)
        Me.PnlExtra.Location = New System.Drawing.Point(1024, 0)
        Me.PnlExtra.Name = "PnlExtra"
        Me.PnlExtra.Size = New System.Drawing.Size(200, 608)
        Me.PnlExtra.TabIndex = 1
        Me.PnlExtra.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 599
        Me.Label1.Text = "Balance Info."
        '
        'pnlBalance
        '
        Me.pnlBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalance.Controls.Add(Me.Lable19)
        Me.pnlBalance.Controls.Add(Me.txtAvalBal)
        Me.pnlBalance.Controls.Add(Me.Label18)
        Me.pnlBalance.Controls.Add(Me.txtCrLimit)
        Me.pnlBalance.Controls.Add(Me.Label17)
        Me.pnlBalance.Controls.Add(Me.txtBal)
        Me.pnlBalance.Location = New System.Drawing.Point(8, 32)
        Me.pnlBalance.Name = "pnlBalance"
        Me.pnlBalance.Size = New System.Drawing.Size(184, 104)
        Me.pnlBalance.TabIndex = 596
        '
        'Lable19
        '
        Me.Lable19.BackColor = System.Drawing.Color.Transparent
        Me.Lable19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lable19.Location = New System.Drawing.Point(8, 72)
        Me.Lable19.Name = "Lable19"
        Me.Lable19.Size = New System.Drawing.Size(64, 16)
        Me.Lable19.TabIndex = 599
        Me.Lable19.Text = "Aval.Bal."
        '
        'txtAvalBal
        '
        Me.txtAvalBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAvalBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvalBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.txtAvalBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtAvalBal.EnterColor = System.Drawing.Color.Empty
        Me.txtAvalBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtAvalBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAvalBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtAvalBal.Location = New System.Drawing.Point(80, 72)
        Me.txtAvalBal.MyText = Nothing
        Me.txtAvalBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtAvalBal.Name = "txtAvalBal"
        Me.txtAvalBal.SecurityCode = Nothing
        Me.txtAvalBal.Size = New System.Drawing.Size(88, 22)
        Me.txtAvalBal.TabIndex = 600
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 597
        Me.Label18.Text = "Cr.Limit"
        '
        'txtCrLimit
        '
        Me.txtCrLimit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCrLimit.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.txtCrLimit.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtCrLimit.EnterColor = System.Drawing.Color.Empty
        Me.txtCrLimit.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtCrLimit.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrLimit.LeaveColor = System.Drawing.Color.Empty
        Me.txtCrLimit.Location = New System.Drawing.Point(80, 40)
        Me.txtCrLimit.MyText = Nothing
        Me.txtCrLimit.MyTextBoxColor = System.Drawing.Color.White
        Me.txtCrLimit.Name = "txtCrLimit"
        Me.txtCrLimit.SecurityCode = Nothing
        Me.txtCrLimit.Size = New System.Drawing.Size(88, 22)
        Me.txtCrLimit.TabIndex = 598
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Balance"
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphanumeric
        Me.txtBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtBal.EnterColor = System.Drawing.Color.Empty
        Me.txtBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtBal.Location = New System.Drawing.Point(80, 8)
        Me.txtBal.MyText = Nothing
        Me.txtBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtBal.Name = "txtBal"
        Me.txtBal.SecurityCode = Nothing
        Me.txtBal.Size = New System.Drawing.Size(88, 22)
        Me.txtBal.TabIndex = 596
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(13, 586)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(78, 12)
        Me.Label49.TabIndex = 5957
        Me.Label49.Text = "Select Courier:"
        '
        'CmbCourier
        '
        Me.CmbCourier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCourier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCourier.FormattingEnabled = True
        Me.CmbCourier.Location = New System.Drawing.Point(97, 584)
        Me.CmbCourier.Name = "CmbCourier"
        Me.CmbCourier.Size = New System.Drawing.Size(282, 21)
        Me.CmbCourier.TabIndex = 5956
        Me.CmbCourier.Tag = "BillType"
        '
        'FrmStockiestOrderRecv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 621)
        Me.Controls.Add(Me.PnlExtra)
        Me.Controls.Add(Me.pnlBorder)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmStockiestOrderRecv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Receive"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.PnlAmount.ResumeLayout(False)
        Me.PnlAmount.PerformLayout()
        Me.PnlExtra.ResumeLayout(False)
        Me.pnlBalance.ResumeLayout(False)
        Me.pnlBalance.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
