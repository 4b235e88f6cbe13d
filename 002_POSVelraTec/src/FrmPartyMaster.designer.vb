Partial Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPartyMaster))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.DTPGSTRegDt = New System.Windows.Forms.DateTimePicker
        Me.ChkBxGSTRegDt = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtPOSInvoiceHeader = New System.Windows.Forms.RichTextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.CmbGSTINParty = New System.Windows.Forms.ComboBox
        Me.CmbGSTRegType = New System.Windows.Forms.ComboBox
        Me.LblGSTRegType = New System.Windows.Forms.Label
        Me.LblGSTIN = New System.Windows.Forms.Label
        Me.TxtGSTIN = New NewTexBoxControl.BISPLTextBox
        Me.TxtOwnIDsFormNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtIDsFormNo = New NewTexBoxControl.BISPLTextBox
        Me.LblOwnIDNo = New System.Windows.Forms.Label
        Me.TxtOwnIdNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtIdNo = New NewTexBoxControl.BISPLTextBox
        Me.LblIDNo = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtCINNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtUserPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.LblUserPartyCode = New System.Windows.Forms.Label
        Me.LblAddNew2 = New System.Windows.Forms.Label
        Me.LblAddNew1 = New System.Windows.Forms.Label
        Me.LblAddNew = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtPCode = New NewTexBoxControl.BISPLTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtBankAcNo = New NewTexBoxControl.BISPLTextBox
        Me.CmbBank = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtFaxNo = New NewTexBoxControl.BISPLTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CmbOnWbSite = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtMobNo = New NewTexBoxControl.BISPLTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtPhNo = New NewTexBoxControl.BISPLTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtCPerson = New NewTexBoxControl.BISPLTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtEMailAdd = New NewTexBoxControl.BISPLTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtCSTNo = New NewTexBoxControl.BISPLTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtSTaxNo = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtTINNo = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtPANNo = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtTehsil = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtPinCode = New NewTexBoxControl.BISPLTextBox
        Me.CmbGroup = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbCity = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtAdd2 = New NewTexBoxControl.BISPLTextBox
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtAdd1 = New NewTexBoxControl.BISPLTextBox
        Me.CmbParentParty = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbStatus = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.TxtName = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtCode = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblMend1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.DTPGSTRegDt)
        Me.PnlBorder.Controls.Add(Me.ChkBxGSTRegDt)
        Me.PnlBorder.Controls.Add(Me.Label33)
        Me.PnlBorder.Controls.Add(Me.TxtPOSInvoiceHeader)
        Me.PnlBorder.Controls.Add(Me.Label31)
        Me.PnlBorder.Controls.Add(Me.CmbGSTINParty)
        Me.PnlBorder.Controls.Add(Me.CmbGSTRegType)
        Me.PnlBorder.Controls.Add(Me.LblGSTRegType)
        Me.PnlBorder.Controls.Add(Me.LblGSTIN)
        Me.PnlBorder.Controls.Add(Me.TxtGSTIN)
        Me.PnlBorder.Controls.Add(Me.TxtOwnIDsFormNo)
        Me.PnlBorder.Controls.Add(Me.TxtIDsFormNo)
        Me.PnlBorder.Controls.Add(Me.LblOwnIDNo)
        Me.PnlBorder.Controls.Add(Me.TxtOwnIdNo)
        Me.PnlBorder.Controls.Add(Me.TxtIdNo)
        Me.PnlBorder.Controls.Add(Me.LblIDNo)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.Label30)
        Me.PnlBorder.Controls.Add(Me.TxtCINNo)
        Me.PnlBorder.Controls.Add(Me.TxtUserPartyCode)
        Me.PnlBorder.Controls.Add(Me.LblUserPartyCode)
        Me.PnlBorder.Controls.Add(Me.LblAddNew2)
        Me.PnlBorder.Controls.Add(Me.LblAddNew1)
        Me.PnlBorder.Controls.Add(Me.LblAddNew)
        Me.PnlBorder.Controls.Add(Me.Label32)
        Me.PnlBorder.Controls.Add(Me.TxtPCode)
        Me.PnlBorder.Controls.Add(Me.Label29)
        Me.PnlBorder.Controls.Add(Me.Label28)
        Me.PnlBorder.Controls.Add(Me.TxtBankAcNo)
        Me.PnlBorder.Controls.Add(Me.CmbBank)
        Me.PnlBorder.Controls.Add(Me.Label27)
        Me.PnlBorder.Controls.Add(Me.Label26)
        Me.PnlBorder.Controls.Add(Me.TxtFaxNo)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Controls.Add(Me.CmbOnWbSite)
        Me.PnlBorder.Controls.Add(Me.Label23)
        Me.PnlBorder.Controls.Add(Me.TxtMobNo)
        Me.PnlBorder.Controls.Add(Me.Label24)
        Me.PnlBorder.Controls.Add(Me.TxtPhNo)
        Me.PnlBorder.Controls.Add(Me.Label21)
        Me.PnlBorder.Controls.Add(Me.TxtCPerson)
        Me.PnlBorder.Controls.Add(Me.Label22)
        Me.PnlBorder.Controls.Add(Me.TxtEMailAdd)
        Me.PnlBorder.Controls.Add(Me.Label19)
        Me.PnlBorder.Controls.Add(Me.TxtCSTNo)
        Me.PnlBorder.Controls.Add(Me.Label20)
        Me.PnlBorder.Controls.Add(Me.TxtSTaxNo)
        Me.PnlBorder.Controls.Add(Me.Label18)
        Me.PnlBorder.Controls.Add(Me.TxtTINNo)
        Me.PnlBorder.Controls.Add(Me.Label17)
        Me.PnlBorder.Controls.Add(Me.TxtPANNo)
        Me.PnlBorder.Controls.Add(Me.Label16)
        Me.PnlBorder.Controls.Add(Me.TxtTehsil)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.TxtPinCode)
        Me.PnlBorder.Controls.Add(Me.CmbGroup)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.Label12)
        Me.PnlBorder.Controls.Add(Me.CmbCity)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.TxtAdd2)
        Me.PnlBorder.Controls.Add(Me.CmbState)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.TxtAdd1)
        Me.PnlBorder.Controls.Add(Me.CmbParentParty)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.CmbStatus)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.TxtName)
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.TxtCode)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.LblMend1)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(791, 605)
        Me.PnlBorder.TabIndex = 1
        '
        'DTPGSTRegDt
        '
        Me.DTPGSTRegDt.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPGSTRegDt.CustomFormat = "dd-MMM-yyyy"
        Me.DTPGSTRegDt.Enabled = False
        Me.DTPGSTRegDt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPGSTRegDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPGSTRegDt.Location = New System.Drawing.Point(419, 316)
        Me.DTPGSTRegDt.Name = "DTPGSTRegDt"
        Me.DTPGSTRegDt.Size = New System.Drawing.Size(113, 21)
        Me.DTPGSTRegDt.TabIndex = 36
        Me.DTPGSTRegDt.Tag = "GSTRegDate"
        '
        'ChkBxGSTRegDt
        '
        Me.ChkBxGSTRegDt.AutoSize = True
        Me.ChkBxGSTRegDt.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ChkBxGSTRegDt.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.ChkBxGSTRegDt.ForeColor = System.Drawing.Color.Black
        Me.ChkBxGSTRegDt.Location = New System.Drawing.Point(328, 318)
        Me.ChkBxGSTRegDt.Name = "ChkBxGSTRegDt"
        Me.ChkBxGSTRegDt.Size = New System.Drawing.Size(84, 17)
        Me.ChkBxGSTRegDt.TabIndex = 36
        Me.ChkBxGSTRegDt.Text = "Reg.Date:"
        Me.ToolTip1.SetToolTip(Me.ChkBxGSTRegDt, "Click here to Allow GST Registration Date")
        Me.ChkBxGSTRegDt.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(31, 447)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(102, 13)
        Me.Label33.TabIndex = 130
        Me.Label33.Text = "POS Bill Header:"
        '
        'TxtPOSInvoiceHeader
        '
        Me.TxtPOSInvoiceHeader.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPOSInvoiceHeader.Location = New System.Drawing.Point(148, 447)
        Me.TxtPOSInvoiceHeader.Name = "TxtPOSInvoiceHeader"
        Me.TxtPOSInvoiceHeader.Size = New System.Drawing.Size(570, 90)
        Me.TxtPOSInvoiceHeader.TabIndex = 51
        Me.TxtPOSInvoiceHeader.Tag = "POSBillHeader"
        Me.TxtPOSInvoiceHeader.Text = ""
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 112)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(122, 13)
        Me.Label31.TabIndex = 128
        Me.Label31.Text = "Select GSTIN Party:"
        '
        'CmbGSTINParty
        '
        Me.CmbGSTINParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGSTINParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbGSTINParty.FormattingEnabled = True
        Me.CmbGSTINParty.Location = New System.Drawing.Point(147, 109)
        Me.CmbGSTINParty.Name = "CmbGSTINParty"
        Me.CmbGSTINParty.Size = New System.Drawing.Size(211, 21)
        Me.CmbGSTINParty.TabIndex = 13
        Me.CmbGSTINParty.Tag = "GSTINPartyCode"
        '
        'CmbGSTRegType
        '
        Me.CmbGSTRegType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGSTRegType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbGSTRegType.FormattingEnabled = True
        Me.CmbGSTRegType.Location = New System.Drawing.Point(147, 316)
        Me.CmbGSTRegType.Name = "CmbGSTRegType"
        Me.CmbGSTRegType.Size = New System.Drawing.Size(174, 21)
        Me.CmbGSTRegType.TabIndex = 35
        Me.CmbGSTRegType.Tag = "GSTRegType"
        '
        'LblGSTRegType
        '
        Me.LblGSTRegType.AutoSize = True
        Me.LblGSTRegType.Location = New System.Drawing.Point(40, 319)
        Me.LblGSTRegType.Name = "LblGSTRegType"
        Me.LblGSTRegType.Size = New System.Drawing.Size(94, 13)
        Me.LblGSTRegType.TabIndex = 126
        Me.LblGSTRegType.Text = "GST Reg.Type:"
        Me.ToolTip1.SetToolTip(Me.LblGSTRegType, "GST Registration Type")
        '
        'LblGSTIN
        '
        Me.LblGSTIN.AutoSize = True
        Me.LblGSTIN.Location = New System.Drawing.Point(532, 319)
        Me.LblGSTIN.Name = "LblGSTIN"
        Me.LblGSTIN.Size = New System.Drawing.Size(49, 13)
        Me.LblGSTIN.TabIndex = 125
        Me.LblGSTIN.Text = "GSTIN:"
        '
        'TxtGSTIN
        '
        Me.TxtGSTIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtGSTIN.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtGSTIN.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtGSTIN.EnterColor = System.Drawing.Color.LemonChiffon
        Me.TxtGSTIN.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtGSTIN.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtGSTIN.LeaveColor = System.Drawing.Color.Empty
        Me.TxtGSTIN.Location = New System.Drawing.Point(583, 315)
        Me.TxtGSTIN.MaxLength = 20
        Me.TxtGSTIN.MyText = Nothing
        Me.TxtGSTIN.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtGSTIN.Name = "TxtGSTIN"
        Me.TxtGSTIN.SecurityCode = Nothing
        Me.TxtGSTIN.Size = New System.Drawing.Size(135, 22)
        Me.TxtGSTIN.TabIndex = 37
        Me.TxtGSTIN.Tag = "GSTIN"
        '
        'TxtOwnIDsFormNo
        '
        Me.TxtOwnIDsFormNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtOwnIDsFormNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtOwnIDsFormNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtOwnIDsFormNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtOwnIDsFormNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOwnIDsFormNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOwnIDsFormNo.Location = New System.Drawing.Point(592, 3)
        Me.TxtOwnIDsFormNo.MaxLength = 30
        Me.TxtOwnIDsFormNo.MyText = Nothing
        Me.TxtOwnIDsFormNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOwnIDsFormNo.Name = "TxtOwnIDsFormNo"
        Me.TxtOwnIDsFormNo.ReadOnly = True
        Me.TxtOwnIDsFormNo.SecurityCode = Nothing
        Me.TxtOwnIDsFormNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtOwnIDsFormNo.TabIndex = 116
        Me.TxtOwnIDsFormNo.Tag = "PartyOwnFormNo"
        Me.TxtOwnIDsFormNo.Visible = False
        '
        'TxtIDsFormNo
        '
        Me.TxtIDsFormNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtIDsFormNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIDsFormNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtIDsFormNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtIDsFormNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIDsFormNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIDsFormNo.Location = New System.Drawing.Point(495, 3)
        Me.TxtIDsFormNo.MaxLength = 30
        Me.TxtIDsFormNo.MyText = Nothing
        Me.TxtIDsFormNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIDsFormNo.Name = "TxtIDsFormNo"
        Me.TxtIDsFormNo.ReadOnly = True
        Me.TxtIDsFormNo.SecurityCode = Nothing
        Me.TxtIDsFormNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtIDsFormNo.TabIndex = 115
        Me.TxtIDsFormNo.Tag = "PartyFormNo"
        Me.TxtIDsFormNo.Visible = False
        '
        'LblOwnIDNo
        '
        Me.LblOwnIDNo.AutoSize = True
        Me.LblOwnIDNo.Location = New System.Drawing.Point(589, 113)
        Me.LblOwnIDNo.Name = "LblOwnIDNo"
        Me.LblOwnIDNo.Size = New System.Drawing.Size(37, 13)
        Me.LblOwnIDNo.TabIndex = 114
        Me.LblOwnIDNo.Text = "Own:"
        Me.ToolTip1.SetToolTip(Me.LblOwnIDNo, "Own ID No.")
        '
        'TxtOwnIdNo
        '
        Me.TxtOwnIdNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtOwnIdNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtOwnIdNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtOwnIdNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtOwnIdNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOwnIdNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOwnIdNo.Location = New System.Drawing.Point(628, 109)
        Me.TxtOwnIdNo.MaxLength = 30
        Me.TxtOwnIdNo.MyText = Nothing
        Me.TxtOwnIdNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOwnIdNo.Name = "TxtOwnIdNo"
        Me.TxtOwnIdNo.SecurityCode = Nothing
        Me.TxtOwnIdNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtOwnIdNo.TabIndex = 14
        Me.TxtOwnIdNo.Tag = "PartyOwnIdNo"
        Me.ToolTip1.SetToolTip(Me.TxtOwnIdNo, "Own ID No.")
        '
        'TxtIdNo
        '
        Me.TxtIdNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtIdNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIdNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtIdNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtIdNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIdNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Location = New System.Drawing.Point(495, 108)
        Me.TxtIdNo.MaxLength = 30
        Me.TxtIdNo.MyText = Nothing
        Me.TxtIdNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Name = "TxtIdNo"
        Me.TxtIdNo.SecurityCode = Nothing
        Me.TxtIdNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtIdNo.TabIndex = 13
        Me.TxtIdNo.Tag = "PartyIdNo"
        '
        'LblIDNo
        '
        Me.LblIDNo.AutoSize = True
        Me.LblIDNo.Location = New System.Drawing.Point(438, 112)
        Me.LblIDNo.Name = "LblIDNo"
        Me.LblIDNo.Size = New System.Drawing.Size(43, 13)
        Me.LblIDNo.TabIndex = 112
        Me.LblIDNo.Text = "Id No:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(128, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "*"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(432, 424)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 13)
        Me.Label30.TabIndex = 111
        Me.Label30.Text = "CIN No.:"
        '
        'TxtCINNo
        '
        Me.TxtCINNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCINNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCINNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtCINNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCINNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCINNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCINNo.Location = New System.Drawing.Point(495, 420)
        Me.TxtCINNo.MaxLength = 1000
        Me.TxtCINNo.MyText = Nothing
        Me.TxtCINNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCINNo.Name = "TxtCINNo"
        Me.TxtCINNo.SecurityCode = Nothing
        Me.TxtCINNo.Size = New System.Drawing.Size(223, 22)
        Me.TxtCINNo.TabIndex = 50
        Me.TxtCINNo.Tag = "NewFld1"
        '
        'TxtUserPartyCode
        '
        Me.TxtUserPartyCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUserPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUserPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUserPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtUserPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtUserPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUserPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUserPartyCode.Location = New System.Drawing.Point(147, 30)
        Me.TxtUserPartyCode.MaxLength = 100
        Me.TxtUserPartyCode.MyText = Nothing
        Me.TxtUserPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUserPartyCode.Name = "TxtUserPartyCode"
        Me.TxtUserPartyCode.SecurityCode = Nothing
        Me.TxtUserPartyCode.Size = New System.Drawing.Size(211, 22)
        Me.TxtUserPartyCode.TabIndex = 9
        Me.TxtUserPartyCode.Tag = "UserPartyCode"
        '
        'LblUserPartyCode
        '
        Me.LblUserPartyCode.AutoSize = True
        Me.LblUserPartyCode.Location = New System.Drawing.Point(22, 34)
        Me.LblUserPartyCode.Name = "LblUserPartyCode"
        Me.LblUserPartyCode.Size = New System.Drawing.Size(113, 13)
        Me.LblUserPartyCode.TabIndex = 109
        Me.LblUserPartyCode.Text = "User Define Code:"
        '
        'LblAddNew2
        '
        Me.LblAddNew2.Image = CType(resources.GetObject("LblAddNew2.Image"), System.Drawing.Image)
        Me.LblAddNew2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAddNew2.Location = New System.Drawing.Point(362, 394)
        Me.LblAddNew2.Name = "LblAddNew2"
        Me.LblAddNew2.Size = New System.Drawing.Size(21, 21)
        Me.LblAddNew2.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.LblAddNew2, "Create New Bank - (F8)")
        '
        'LblAddNew1
        '
        Me.LblAddNew1.Image = CType(resources.GetObject("LblAddNew1.Image"), System.Drawing.Image)
        Me.LblAddNew1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAddNew1.Location = New System.Drawing.Point(720, 164)
        Me.LblAddNew1.Name = "LblAddNew1"
        Me.LblAddNew1.Size = New System.Drawing.Size(21, 21)
        Me.LblAddNew1.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.LblAddNew1, "Create New City - (F7)")
        '
        'LblAddNew
        '
        Me.LblAddNew.Image = CType(resources.GetObject("LblAddNew.Image"), System.Drawing.Image)
        Me.LblAddNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAddNew.Location = New System.Drawing.Point(720, 54)
        Me.LblAddNew.Name = "LblAddNew"
        Me.LblAddNew.Size = New System.Drawing.Size(21, 20)
        Me.LblAddNew.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.LblAddNew, "Create New State - (F6)")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(27, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(107, 13)
        Me.Label32.TabIndex = 81
        Me.Label32.Text = "PARTY MASTER:"
        Me.Label32.Visible = False
        '
        'TxtPCode
        '
        Me.TxtPCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPCode.Enabled = False
        Me.TxtPCode.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPCode.Location = New System.Drawing.Point(650, 31)
        Me.TxtPCode.MyText = Nothing
        Me.TxtPCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPCode.Name = "TxtPCode"
        Me.TxtPCode.SecurityCode = Nothing
        Me.TxtPCode.Size = New System.Drawing.Size(55, 22)
        Me.TxtPCode.TabIndex = 63
        Me.TxtPCode.Tag = "PCode"
        Me.TxtPCode.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(598, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "PCode:"
        Me.Label29.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(402, 397)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 13)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "Bank A/c No.:"
        '
        'TxtBankAcNo
        '
        Me.TxtBankAcNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtBankAcNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBankAcNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtBankAcNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtBankAcNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBankAcNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBankAcNo.Location = New System.Drawing.Point(495, 393)
        Me.TxtBankAcNo.MaxLength = 1000
        Me.TxtBankAcNo.MyText = Nothing
        Me.TxtBankAcNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBankAcNo.Name = "TxtBankAcNo"
        Me.TxtBankAcNo.SecurityCode = Nothing
        Me.TxtBankAcNo.Size = New System.Drawing.Size(223, 22)
        Me.TxtBankAcNo.TabIndex = 46
        Me.TxtBankAcNo.Tag = "BankAcNo"
        '
        'CmbBank
        '
        Me.CmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBank.FormattingEnabled = True
        Me.CmbBank.Location = New System.Drawing.Point(148, 394)
        Me.CmbBank.Name = "CmbBank"
        Me.CmbBank.Size = New System.Drawing.Size(210, 21)
        Me.CmbBank.TabIndex = 44
        Me.CmbBank.Tag = "BankCode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(55, 397)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Select Bank:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(80, 293)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "Fax No.:"
        '
        'TxtFaxNo
        '
        Me.TxtFaxNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtFaxNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtFaxNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtFaxNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtFaxNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFaxNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFaxNo.Location = New System.Drawing.Point(147, 289)
        Me.TxtFaxNo.MaxLength = 1000
        Me.TxtFaxNo.MyText = Nothing
        Me.TxtFaxNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFaxNo.Name = "TxtFaxNo"
        Me.TxtFaxNo.SecurityCode = Nothing
        Me.TxtFaxNo.Size = New System.Drawing.Size(211, 22)
        Me.TxtFaxNo.TabIndex = 32
        Me.TxtFaxNo.Tag = "FaxNo"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(61, 573)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 13)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "On WebSite:"
        '
        'CmbOnWbSite
        '
        Me.CmbOnWbSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOnWbSite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbOnWbSite.FormattingEnabled = True
        Me.CmbOnWbSite.Location = New System.Drawing.Point(147, 570)
        Me.CmbOnWbSite.Name = "CmbOnWbSite"
        Me.CmbOnWbSite.Size = New System.Drawing.Size(85, 21)
        Me.CmbOnWbSite.TabIndex = 53
        Me.CmbOnWbSite.Tag = "OnWebSite"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(418, 267)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "Mobile No.:"
        '
        'TxtMobNo
        '
        Me.TxtMobNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtMobNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMobNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtMobNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtMobNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMobNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtMobNo.Location = New System.Drawing.Point(495, 263)
        Me.TxtMobNo.MaxLength = 1000
        Me.TxtMobNo.MyText = Nothing
        Me.TxtMobNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtMobNo.Name = "TxtMobNo"
        Me.TxtMobNo.SecurityCode = Nothing
        Me.TxtMobNo.Size = New System.Drawing.Size(223, 22)
        Me.TxtMobNo.TabIndex = 30
        Me.TxtMobNo.Tag = "MobileNo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(65, 267)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Phone No.:"
        '
        'TxtPhNo
        '
        Me.TxtPhNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtPhNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPhNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtPhNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPhNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPhNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPhNo.Location = New System.Drawing.Point(147, 263)
        Me.TxtPhNo.MaxLength = 1000
        Me.TxtPhNo.MyText = Nothing
        Me.TxtPhNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPhNo.Name = "TxtPhNo"
        Me.TxtPhNo.SecurityCode = Nothing
        Me.TxtPhNo.Size = New System.Drawing.Size(211, 22)
        Me.TxtPhNo.TabIndex = 28
        Me.TxtPhNo.Tag = "PhoneNo"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(36, 424)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 13)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Contact Person:"
        '
        'TxtCPerson
        '
        Me.TxtCPerson.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCPerson.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCPerson.EnterColor = System.Drawing.Color.Empty
        Me.TxtCPerson.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCPerson.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCPerson.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCPerson.Location = New System.Drawing.Point(147, 420)
        Me.TxtCPerson.MaxLength = 1000
        Me.TxtCPerson.MyText = Nothing
        Me.TxtCPerson.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCPerson.Name = "TxtCPerson"
        Me.TxtCPerson.SecurityCode = Nothing
        Me.TxtCPerson.Size = New System.Drawing.Size(211, 22)
        Me.TxtCPerson.TabIndex = 48
        Me.TxtCPerson.Tag = "ContactPerson"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(412, 370)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 13)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "E-Mail Add.:"
        '
        'TxtEMailAdd
        '
        Me.TxtEMailAdd.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Email
        Me.TxtEMailAdd.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtEMailAdd.EnterColor = System.Drawing.Color.Empty
        Me.TxtEMailAdd.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtEMailAdd.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEMailAdd.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEMailAdd.Location = New System.Drawing.Point(495, 367)
        Me.TxtEMailAdd.MaxLength = 1000
        Me.TxtEMailAdd.MyText = Nothing
        Me.TxtEMailAdd.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEMailAdd.Name = "TxtEMailAdd"
        Me.TxtEMailAdd.SecurityCode = Nothing
        Me.TxtEMailAdd.Size = New System.Drawing.Size(223, 22)
        Me.TxtEMailAdd.TabIndex = 42
        Me.TxtEMailAdd.Tag = "E_MailAdd"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(429, 345)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "CST No.:"
        '
        'TxtCSTNo
        '
        Me.TxtCSTNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCSTNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCSTNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtCSTNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCSTNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCSTNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCSTNo.Location = New System.Drawing.Point(495, 341)
        Me.TxtCSTNo.MaxLength = 1000
        Me.TxtCSTNo.MyText = Nothing
        Me.TxtCSTNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCSTNo.Name = "TxtCSTNo"
        Me.TxtCSTNo.SecurityCode = Nothing
        Me.TxtCSTNo.Size = New System.Drawing.Size(223, 22)
        Me.TxtCSTNo.TabIndex = 39
        Me.TxtCSTNo.Tag = "CSTNo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(67, 371)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "S.Tax No.:"
        '
        'TxtSTaxNo
        '
        Me.TxtSTaxNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtSTaxNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtSTaxNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtSTaxNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtSTaxNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSTaxNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtSTaxNo.Location = New System.Drawing.Point(147, 367)
        Me.TxtSTaxNo.MaxLength = 1000
        Me.TxtSTaxNo.MyText = Nothing
        Me.TxtSTaxNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSTaxNo.Name = "TxtSTaxNo"
        Me.TxtSTaxNo.SecurityCode = Nothing
        Me.TxtSTaxNo.Size = New System.Drawing.Size(211, 22)
        Me.TxtSTaxNo.TabIndex = 40
        Me.TxtSTaxNo.Tag = "STaxNo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(80, 345)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "TIN No.:"
        '
        'TxtTINNo
        '
        Me.TxtTINNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTINNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTINNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtTINNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTINNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTINNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTINNo.Location = New System.Drawing.Point(147, 341)
        Me.TxtTINNo.MaxLength = 1000
        Me.TxtTINNo.MyText = Nothing
        Me.TxtTINNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTINNo.Name = "TxtTINNo"
        Me.TxtTINNo.SecurityCode = Nothing
        Me.TxtTINNo.Size = New System.Drawing.Size(211, 22)
        Me.TxtTINNo.TabIndex = 38
        Me.TxtTINNo.Tag = "TINNo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(430, 293)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "PAN No.:"
        '
        'TxtPANNo
        '
        Me.TxtPANNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPANNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPANNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtPANNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPANNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPANNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPANNo.Location = New System.Drawing.Point(495, 289)
        Me.TxtPANNo.MaxLength = 1000
        Me.TxtPANNo.MyText = Nothing
        Me.TxtPANNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPANNo.Name = "TxtPANNo"
        Me.TxtPANNo.SecurityCode = Nothing
        Me.TxtPANNo.Size = New System.Drawing.Size(223, 22)
        Me.TxtPANNo.TabIndex = 34
        Me.TxtPANNo.Tag = "PANNo"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(90, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Tehsil:"
        '
        'TxtTehsil
        '
        Me.TxtTehsil.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTehsil.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTehsil.EnterColor = System.Drawing.Color.Empty
        Me.TxtTehsil.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTehsil.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTehsil.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTehsil.Location = New System.Drawing.Point(147, 186)
        Me.TxtTehsil.MaxLength = 1000
        Me.TxtTehsil.MyText = Nothing
        Me.TxtTehsil.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTehsil.Name = "TxtTehsil"
        Me.TxtTehsil.SecurityCode = Nothing
        Me.TxtTehsil.Size = New System.Drawing.Size(211, 22)
        Me.TxtTehsil.TabIndex = 20
        Me.TxtTehsil.Tag = "Tehsil"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(61, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Select City:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(128, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(426, 190)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Pin Code:"
        '
        'TxtPinCode
        '
        Me.TxtPinCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPinCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPinCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPinCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPinCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPinCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPinCode.Location = New System.Drawing.Point(495, 186)
        Me.TxtPinCode.MaxLength = 6
        Me.TxtPinCode.MyText = Nothing
        Me.TxtPinCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPinCode.Name = "TxtPinCode"
        Me.TxtPinCode.SecurityCode = Nothing
        Me.TxtPinCode.Size = New System.Drawing.Size(223, 22)
        Me.TxtPinCode.TabIndex = 22
        Me.TxtPinCode.Tag = "PinCode"
        '
        'CmbGroup
        '
        Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbGroup.FormattingEnabled = True
        Me.CmbGroup.Location = New System.Drawing.Point(148, 57)
        Me.CmbGroup.Name = "CmbGroup"
        Me.CmbGroup.Size = New System.Drawing.Size(210, 21)
        Me.CmbGroup.TabIndex = 10
        Me.CmbGroup.Tag = "GroupId"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(400, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Select State:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(474, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "*"
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(147, 161)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(571, 21)
        Me.CmbCity.TabIndex = 18
        Me.CmbCity.Tag = "CityCode"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(62, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Address..2:"
        '
        'TxtAdd2
        '
        Me.TxtAdd2.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAdd2.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAdd2.EnterColor = System.Drawing.Color.Empty
        Me.TxtAdd2.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAdd2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAdd2.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAdd2.Location = New System.Drawing.Point(147, 237)
        Me.TxtAdd2.MaxLength = 1000
        Me.TxtAdd2.MyText = Nothing
        Me.TxtAdd2.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAdd2.Name = "TxtAdd2"
        Me.TxtAdd2.SecurityCode = Nothing
        Me.TxtAdd2.Size = New System.Drawing.Size(571, 22)
        Me.TxtAdd2.TabIndex = 26
        Me.TxtAdd2.Tag = "Address2"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(495, 57)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(223, 21)
        Me.CmbState.TabIndex = 11
        Me.CmbState.Tag = "StateCode"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(62, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Address..1:"
        '
        'TxtAdd1
        '
        Me.TxtAdd1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAdd1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAdd1.EnterColor = System.Drawing.Color.Empty
        Me.TxtAdd1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAdd1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAdd1.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAdd1.Location = New System.Drawing.Point(147, 211)
        Me.TxtAdd1.MaxLength = 1000
        Me.TxtAdd1.MyText = Nothing
        Me.TxtAdd1.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAdd1.Name = "TxtAdd1"
        Me.TxtAdd1.SecurityCode = Nothing
        Me.TxtAdd1.Size = New System.Drawing.Size(571, 22)
        Me.TxtAdd1.TabIndex = 24
        Me.TxtAdd1.Tag = "Address1"
        '
        'CmbParentParty
        '
        Me.CmbParentParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbParentParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbParentParty.FormattingEnabled = True
        Me.CmbParentParty.Location = New System.Drawing.Point(148, 83)
        Me.CmbParentParty.Name = "CmbParentParty"
        Me.CmbParentParty.Size = New System.Drawing.Size(570, 21)
        Me.CmbParentParty.TabIndex = 12
        Me.CmbParentParty.Tag = "ParentPartyCode"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(49, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Select Group:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(127, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Select Parent Party:"
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(433, 568)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 62
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(365, 568)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 24)
        Me.BtnSave.TabIndex = 60
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(238, 573)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Status:"
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Location = New System.Drawing.Point(290, 570)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(68, 21)
        Me.CmbStatus.TabIndex = 54
        Me.CmbStatus.Tag = "ActiveStatus"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 546)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Location = New System.Drawing.Point(147, 542)
        Me.TxtRemarks.MaxLength = 1000
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(571, 22)
        Me.TxtRemarks.TabIndex = 52
        Me.TxtRemarks.Tag = "Remarks"
        '
        'TxtName
        '
        Me.TxtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtName.EnterColor = System.Drawing.Color.Empty
        Me.TxtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtName.Location = New System.Drawing.Point(147, 134)
        Me.TxtName.MaxLength = 100
        Me.TxtName.MyText = Nothing
        Me.TxtName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtName.Name = "TxtName"
        Me.TxtName.SecurityCode = ""
        Me.TxtName.Size = New System.Drawing.Size(571, 22)
        Me.TxtName.TabIndex = 15
        Me.TxtName.Tag = "PartyName"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Party Name:"
        '
        'TxtCode
        '
        Me.TxtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCode.Enabled = False
        Me.TxtCode.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(495, 30)
        Me.TxtCode.MyText = Nothing
        Me.TxtCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.SecurityCode = Nothing
        Me.TxtCode.Size = New System.Drawing.Size(103, 22)
        Me.TxtCode.TabIndex = 2
        Me.TxtCode.Tag = "PartyCode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(410, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Party Code:"
        '
        'LblMend1
        '
        Me.LblMend1.AutoSize = True
        Me.LblMend1.BackColor = System.Drawing.Color.Transparent
        Me.LblMend1.ForeColor = System.Drawing.Color.Red
        Me.LblMend1.Location = New System.Drawing.Point(127, 130)
        Me.LblMend1.Name = "LblMend1"
        Me.LblMend1.Size = New System.Drawing.Size(14, 13)
        Me.LblMend1.TabIndex = 15
        Me.LblMend1.Text = "*"
        '
        'FrmPartyMaster
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPartyMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Party Master"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
