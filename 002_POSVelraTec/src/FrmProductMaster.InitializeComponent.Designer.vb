Partial Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtProdCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDesc = New NewTexBoxControl.BISPLTextBox()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.LblMend1 = New System.Windows.Forms.Label()
        Me.CmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtMRP = New NewTexBoxControl.BISPLTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtDP = New NewTexBoxControl.BISPLTextBox()
        Me.LblCV = New System.Windows.Forms.Label()
        Me.TxtCV = New NewTexBoxControl.BISPLTextBox()
        Me.LblBV = New System.Windows.Forms.Label()
        Me.TxtBV = New NewTexBoxControl.BISPLTextBox()
        Me.LblRP = New System.Windows.Forms.Label()
        Me.TxtRP = New NewTexBoxControl.BISPLTextBox()
        Me.LblPV = New System.Windows.Forms.Label()
        Me.TxtPV = New NewTexBoxControl.BISPLTextBox()
        Me.CmbSubCat = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtDiscPer = New NewTexBoxControl.BISPLTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbKitProd = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtBarcode = New NewTexBoxControl.BISPLTextBox()
        Me.LblTaxSepr = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox()
        Me.CmbBarType = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtPurRate = New NewTexBoxControl.BISPLTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtOthrSttDP = New NewTexBoxControl.BISPLTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtVDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CmbOnWbSite = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblProdCommssn = New System.Windows.Forms.Label()
        Me.TxtProdCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtOpStkQty = New NewTexBoxControl.BISPLTextBox()
        Me.LblMsg = New System.Windows.Forms.Label()
        Me.TmrShwMsg = New System.Windows.Forms.Timer(Me.components)
        Me.PnlMsg = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblImgMsg = New System.Windows.Forms.Label()
        Me.LblAddNew1 = New System.Windows.Forms.Label()
        Me.LblAddNew = New System.Windows.Forms.Label()
        Me.DTPExpDate = New System.Windows.Forms.DateTimePicker()
        Me.DTPMfgDate = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CmbIsExpirable = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtBID = New NewTexBoxControl.BISPLTextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtBCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtPTW = New NewTexBoxControl.BISPLTextBox()
        Me.TxtDP1 = New NewTexBoxControl.BISPLTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtDiscInRs = New NewTexBoxControl.BISPLTextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CmbSpclOffer = New System.Windows.Forms.ComboBox()
        Me.CmbHotSell = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtUserProdCode = New NewTexBoxControl.BISPLTextBox()
        Me.CmbIsForPC = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.CmbIsFlexible = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmbKitRate = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbMsgStatus = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtMsgText = New NewTexBoxControl.BISPLTextBox()
        Me.PnlImage = New System.Windows.Forms.Panel()
        Me.PicProduct = New System.Windows.Forms.PictureBox()
        Me.LblImageUpload = New System.Windows.Forms.Label()
        Me.LnkViewImage = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbVoucherProd = New System.Windows.Forms.ComboBox()
        Me.LblIssuePin = New System.Windows.Forms.Label()
        Me.CmbIssuePin = New System.Windows.Forms.ComboBox()
        Me.LblKit = New System.Windows.Forms.Label()
        Me.CmbKit = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtBatchNo = New NewTexBoxControl.BISPLTextBox()
        Me.TxtHSNCode = New NewTexBoxControl.BISPLTextBox()
        Me.LblHSNCode = New System.Windows.Forms.Label()
        Me.LblUOM = New System.Windows.Forms.Label()
        Me.TxtUOM = New NewTexBoxControl.BISPLTextBox()
        Me.CmbGST = New System.Windows.Forms.ComboBox()
        Me.LblTaxCategory = New System.Windows.Forms.Label()
        Me.CmbItemType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BtnUpdatePV = New System.Windows.Forms.Button()
        Me.PnlBorder.SuspendLayout()
        Me.PnlMsg.SuspendLayout()
        Me.PnlImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.TxtProdCode)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtDesc)
        Me.PnlBorder.Controls.Add(Me.CmbStatus)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.LblMend1)
        Me.PnlBorder.Controls.Add(Me.CmbCategory)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtMRP)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtDP)
        Me.PnlBorder.Controls.Add(Me.LblCV)
        Me.PnlBorder.Controls.Add(Me.TxtCV)
        Me.PnlBorder.Controls.Add(Me.LblBV)
        Me.PnlBorder.Controls.Add(Me.TxtBV)
        Me.PnlBorder.Controls.Add(Me.LblRP)
        Me.PnlBorder.Controls.Add(Me.TxtRP)
        Me.PnlBorder.Controls.Add(Me.LblPV)
        Me.PnlBorder.Controls.Add(Me.TxtPV)
        Me.PnlBorder.Controls.Add(Me.CmbSubCat)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.TxtDiscPer)
        Me.PnlBorder.Controls.Add(Me.Label16)
        Me.PnlBorder.Controls.Add(Me.CmbKitProd)
        Me.PnlBorder.Controls.Add(Me.Label17)
        Me.PnlBorder.Controls.Add(Me.TxtBarcode)
        Me.PnlBorder.Controls.Add(Me.LblTaxSepr)
        Me.PnlBorder.Controls.Add(Me.Label18)
        Me.PnlBorder.Controls.Add(Me.Label23)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.CmbBarType)
        Me.PnlBorder.Controls.Add(Me.Label24)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Controls.Add(Me.TxtPurRate)
        Me.PnlBorder.Controls.Add(Me.Label26)
        Me.PnlBorder.Controls.Add(Me.TxtOthrSttDP)
        Me.PnlBorder.Controls.Add(Me.Label27)
        Me.PnlBorder.Controls.Add(Me.TxtVDisc)
        Me.PnlBorder.Controls.Add(Me.Label28)
        Me.PnlBorder.Controls.Add(Me.CmbOnWbSite)
        Me.PnlBorder.Controls.Add(Me.LblProdCommssn)
        Me.PnlBorder.Controls.Add(Me.TxtProdCommssn)
        Me.PnlBorder.Controls.Add(Me.Label32)
        Me.PnlBorder.Controls.Add(Me.Label33)
        Me.PnlBorder.Controls.Add(Me.Label34)
        Me.PnlBorder.Controls.Add(Me.Label35)
        Me.PnlBorder.Controls.Add(Me.Label36)
        Me.PnlBorder.Controls.Add(Me.TxtOpStkQty)
        Me.PnlBorder.Controls.Add(Me.PnlMsg)
        Me.PnlBorder.Controls.Add(Me.LblAddNew1)
        Me.PnlBorder.Controls.Add(Me.LblAddNew)
        Me.PnlBorder.Controls.Add(Me.DTPExpDate)
        Me.PnlBorder.Controls.Add(Me.DTPMfgDate)
        Me.PnlBorder.Controls.Add(Me.Label29)
        Me.PnlBorder.Controls.Add(Me.Label30)
        Me.PnlBorder.Controls.Add(Me.CmbIsExpirable)
        Me.PnlBorder.Controls.Add(Me.Label37)
        Me.PnlBorder.Controls.Add(Me.TxtBID)
        Me.PnlBorder.Controls.Add(Me.Label38)
        Me.PnlBorder.Controls.Add(Me.TxtBCode)
        Me.PnlBorder.Controls.Add(Me.Label39)
        Me.PnlBorder.Controls.Add(Me.Label40)
        Me.PnlBorder.Controls.Add(Me.TxtPTW)
        Me.PnlBorder.Controls.Add(Me.TxtDP1)
        Me.PnlBorder.Controls.Add(Me.Label41)
        Me.PnlBorder.Controls.Add(Me.Label42)
        Me.PnlBorder.Controls.Add(Me.TxtDiscInRs)
        Me.PnlBorder.Controls.Add(Me.Label43)
        Me.PnlBorder.Controls.Add(Me.CmbSpclOffer)
        Me.PnlBorder.Controls.Add(Me.CmbHotSell)
        Me.PnlBorder.Controls.Add(Me.Label44)
        Me.PnlBorder.Controls.Add(Me.Label45)
        Me.PnlBorder.Controls.Add(Me.TxtUserProdCode)
        Me.PnlBorder.Controls.Add(Me.CmbIsForPC)
        Me.PnlBorder.Controls.Add(Me.Label46)
        Me.PnlBorder.Controls.Add(Me.CmbIsFlexible)
        Me.PnlBorder.Controls.Add(Me.Label47)
        Me.PnlBorder.Controls.Add(Me.CmbKitRate)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.CmbMsgStatus)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.TxtMsgText)
        Me.PnlBorder.Controls.Add(Me.PnlImage)
        Me.PnlBorder.Controls.Add(Me.Label12)
        Me.PnlBorder.Controls.Add(Me.CmbVoucherProd)
        Me.PnlBorder.Controls.Add(Me.LblIssuePin)
        Me.PnlBorder.Controls.Add(Me.CmbIssuePin)
        Me.PnlBorder.Controls.Add(Me.LblKit)
        Me.PnlBorder.Controls.Add(Me.CmbKit)
        Me.PnlBorder.Controls.Add(Me.Label48)
        Me.PnlBorder.Controls.Add(Me.TxtBatchNo)
        Me.PnlBorder.Controls.Add(Me.TxtHSNCode)
        Me.PnlBorder.Controls.Add(Me.LblHSNCode)
        Me.PnlBorder.Controls.Add(Me.LblUOM)
        Me.PnlBorder.Controls.Add(Me.TxtUOM)
        Me.PnlBorder.Controls.Add(Me.CmbGST)
        Me.PnlBorder.Controls.Add(Me.LblTaxCategory)
        Me.PnlBorder.Controls.Add(Me.CmbItemType)
        Me.PnlBorder.Controls.Add(Me.Label19)
        Me.PnlBorder.Controls.Add(Me.BtnUpdatePV)
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1018, 619)
        Me.PnlBorder.TabIndex = 20000
        '
        'TxtProdName
        '
        Me.TxtProdName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtProdName.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtProdName.Location = New System.Drawing.Point(123, 80)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(200, 22)
        Me.TxtProdName.TabIndex = 20001
        Me.TxtProdName.Tag = "ProductName"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.TabIndex = 20002
        Me.Label1.Text = "Product Name:"
        '
        'TxtProdCode
        '
        Me.TxtProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtProdCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtProdCode.Location = New System.Drawing.Point(123, 55)
        Me.TxtProdCode.MaxLength = 20
        Me.TxtProdCode.MyText = Nothing
        Me.TxtProdCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtProdCode.Name = "TxtProdCode"
        Me.TxtProdCode.SecurityCode = Nothing
        Me.TxtProdCode.Size = New System.Drawing.Size(200, 22)
        Me.TxtProdCode.TabIndex = 20003
        Me.TxtProdCode.Tag = "ProdId"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 12)
        Me.Label2.TabIndex = 20004
        Me.Label2.Text = "Product Code:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 12)
        Me.Label3.TabIndex = 20005
        Me.Label3.Text = "Description:"
        '
        'TxtDesc
        '
        Me.TxtDesc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDesc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDesc.EnterColor = System.Drawing.Color.Empty
        Me.TxtDesc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDesc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDesc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDesc.Location = New System.Drawing.Point(123, 105)
        Me.TxtDesc.MaxLength = 200
        Me.TxtDesc.MyText = Nothing
        Me.TxtDesc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDesc.Name = "TxtDesc"
        Me.TxtDesc.SecurityCode = Nothing
        Me.TxtDesc.Size = New System.Drawing.Size(200, 22)
        Me.TxtDesc.TabIndex = 20006
        Me.TxtDesc.Tag = "ProductDesc"
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Location = New System.Drawing.Point(123, 280)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(200, 21)
        Me.CmbStatus.TabIndex = 20007
        Me.CmbStatus.Tag = "ActiveStatus"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.TabIndex = 20008
        Me.Label5.Text = "Status:"
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(682, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 20009
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(759, 585)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 20010
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'LblMend1
        '
        Me.LblMend1.AutoSize = True
        Me.LblMend1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMend1.ForeColor = System.Drawing.Color.Red
        Me.LblMend1.Location = New System.Drawing.Point(325, 84)
        Me.LblMend1.Name = "LblMend1"
        Me.LblMend1.Size = New System.Drawing.Size(60, 12)
        Me.LblMend1.TabIndex = 20011
        Me.LblMend1.Text = "*"
        '
        'CmbCategory
        '
        Me.CmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCategory.FormattingEnabled = True
        Me.CmbCategory.Location = New System.Drawing.Point(123, 130)
        Me.CmbCategory.Name = "CmbCategory"
        Me.CmbCategory.Size = New System.Drawing.Size(170, 21)
        Me.CmbCategory.TabIndex = 20012
        Me.CmbCategory.Tag = "CatId"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 12)
        Me.Label4.TabIndex = 20013
        Me.Label4.Text = "Category:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(8, 358)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 20014
        Me.Label6.Text = "F6: New Category   F7: New Sub Category"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(345, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 12)
        Me.Label7.TabIndex = 20015
        Me.Label7.Text = "MRP:"
        '
        'TxtMRP
        '
        Me.TxtMRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtMRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtMRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtMRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMRP.LeaveColor = System.Drawing.Color.Empty
        Me.TxtMRP.Location = New System.Drawing.Point(460, 55)
        Me.TxtMRP.MaxLength = 12
        Me.TxtMRP.MyText = Nothing
        Me.TxtMRP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.SecurityCode = Nothing
        Me.TxtMRP.Size = New System.Drawing.Size(200, 22)
        Me.TxtMRP.TabIndex = 20016
        Me.TxtMRP.Tag = "MRP"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(345, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.TabIndex = 20017
        Me.Label8.Text = "DP:"
        '
        'TxtDP
        '
        Me.TxtDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDP.Location = New System.Drawing.Point(460, 80)
        Me.TxtDP.MaxLength = 12
        Me.TxtDP.MyText = Nothing
        Me.TxtDP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDP.Name = "TxtDP"
        Me.TxtDP.SecurityCode = Nothing
        Me.TxtDP.Size = New System.Drawing.Size(200, 22)
        Me.TxtDP.TabIndex = 20018
        Me.TxtDP.Tag = "DP"
        '
        'LblCV
        '
        Me.LblCV.AutoSize = True
        Me.LblCV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCV.Location = New System.Drawing.Point(345, 209)
        Me.LblCV.Name = "LblCV"
        Me.LblCV.Size = New System.Drawing.Size(60, 12)
        Me.LblCV.TabIndex = 20019
        Me.LblCV.Text = "C.V.:"
        '
        'TxtCV
        '
        Me.TxtCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCV.Location = New System.Drawing.Point(460, 205)
        Me.TxtCV.MaxLength = 12
        Me.TxtCV.MyText = Nothing
        Me.TxtCV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCV.Name = "TxtCV"
        Me.TxtCV.SecurityCode = Nothing
        Me.TxtCV.Size = New System.Drawing.Size(200, 22)
        Me.TxtCV.TabIndex = 20020
        Me.TxtCV.Tag = "CV"
        '
        'LblBV
        '
        Me.LblBV.AutoSize = True
        Me.LblBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBV.Location = New System.Drawing.Point(345, 184)
        Me.LblBV.Name = "LblBV"
        Me.LblBV.Size = New System.Drawing.Size(60, 12)
        Me.LblBV.TabIndex = 20021
        Me.LblBV.Text = "B.V.:"
        '
        'TxtBV
        '
        Me.TxtBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBV.Location = New System.Drawing.Point(460, 180)
        Me.TxtBV.MaxLength = 12
        Me.TxtBV.MyText = Nothing
        Me.TxtBV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBV.Name = "TxtBV"
        Me.TxtBV.SecurityCode = Nothing
        Me.TxtBV.Size = New System.Drawing.Size(200, 22)
        Me.TxtBV.TabIndex = 20022
        Me.TxtBV.Tag = "BV"
        '
        'LblRP
        '
        Me.LblRP.AutoSize = True
        Me.LblRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRP.Location = New System.Drawing.Point(345, 259)
        Me.LblRP.Name = "LblRP"
        Me.LblRP.Size = New System.Drawing.Size(60, 12)
        Me.LblRP.TabIndex = 20023
        Me.LblRP.Text = "R.P.:"
        '
        'TxtRP
        '
        Me.TxtRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRP.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRP.Location = New System.Drawing.Point(460, 255)
        Me.TxtRP.MaxLength = 12
        Me.TxtRP.MyText = Nothing
        Me.TxtRP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRP.Name = "TxtRP"
        Me.TxtRP.SecurityCode = Nothing
        Me.TxtRP.Size = New System.Drawing.Size(200, 22)
        Me.TxtRP.TabIndex = 20024
        Me.TxtRP.Tag = "RP"
        '
        'LblPV
        '
        Me.LblPV.AutoSize = True
        Me.LblPV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPV.Location = New System.Drawing.Point(345, 234)
        Me.LblPV.Name = "LblPV"
        Me.LblPV.Size = New System.Drawing.Size(60, 12)
        Me.LblPV.TabIndex = 20025
        Me.LblPV.Text = "P.V.:"
        '
        'TxtPV
        '
        Me.TxtPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPV.Location = New System.Drawing.Point(460, 230)
        Me.TxtPV.MaxLength = 12
        Me.TxtPV.MyText = Nothing
        Me.TxtPV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPV.Name = "TxtPV"
        Me.TxtPV.SecurityCode = Nothing
        Me.TxtPV.Size = New System.Drawing.Size(200, 22)
        Me.TxtPV.TabIndex = 20026
        Me.TxtPV.Tag = "PV"
        '
        'CmbSubCat
        '
        Me.CmbSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSubCat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSubCat.FormattingEnabled = True
        Me.CmbSubCat.Location = New System.Drawing.Point(123, 155)
        Me.CmbSubCat.Name = "CmbSubCat"
        Me.CmbSubCat.Size = New System.Drawing.Size(170, 21)
        Me.CmbSubCat.TabIndex = 20027
        Me.CmbSubCat.Tag = "SubCatId"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 12)
        Me.Label13.TabIndex = 20028
        Me.Label13.Text = "Sub Category:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(345, 388)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 12)
        Me.Label14.TabIndex = 20029
        Me.Label14.Text = "Product Image"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(345, 309)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 12)
        Me.Label15.TabIndex = 20030
        Me.Label15.Text = "Disc. (%):"
        '
        'TxtDiscPer
        '
        Me.TxtDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.Location = New System.Drawing.Point(460, 305)
        Me.TxtDiscPer.MaxLength = 12
        Me.TxtDiscPer.MyText = Nothing
        Me.TxtDiscPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.Name = "TxtDiscPer"
        Me.TxtDiscPer.SecurityCode = Nothing
        Me.TxtDiscPer.Size = New System.Drawing.Size(200, 22)
        Me.TxtDiscPer.TabIndex = 20031
        Me.TxtDiscPer.Tag = "Discount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 12)
        Me.Label16.TabIndex = 20032
        Me.Label16.Text = "Kit Product:"
        '
        'CmbKitProd
        '
        Me.CmbKitProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKitProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbKitProd.FormattingEnabled = True
        Me.CmbKitProd.Location = New System.Drawing.Point(123, 180)
        Me.CmbKitProd.Name = "CmbKitProd"
        Me.CmbKitProd.Size = New System.Drawing.Size(200, 21)
        Me.CmbKitProd.TabIndex = 20033
        Me.CmbKitProd.Tag = "IsCardIssue"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(682, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 12)
        Me.Label17.TabIndex = 20034
        Me.Label17.Text = "Barcode:"
        '
        'TxtBarcode
        '
        Me.TxtBarcode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBarcode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBarcode.EnterColor = System.Drawing.Color.Empty
        Me.TxtBarcode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBarcode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBarcode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Location = New System.Drawing.Point(797, 130)
        Me.TxtBarcode.MaxLength = 30
        Me.TxtBarcode.MyText = Nothing
        Me.TxtBarcode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.SecurityCode = Nothing
        Me.TxtBarcode.Size = New System.Drawing.Size(190, 22)
        Me.TxtBarcode.TabIndex = 20035
        Me.TxtBarcode.Tag = "Barcode"
        '
        'LblTaxSepr
        '
        Me.LblTaxSepr.AutoSize = False
        Me.LblTaxSepr.BackColor = System.Drawing.Color.DimGray
        Me.LblTaxSepr.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxSepr.Location = New System.Drawing.Point(682, 362)
        Me.LblTaxSepr.Name = "LblTaxSepr"
        Me.LblTaxSepr.Size = New System.Drawing.Size(305, 2)
        Me.LblTaxSepr.TabIndex = 20036
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(682, 261)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 12)
        Me.Label18.TabIndex = 20037
        Me.Label18.Text = "TAX DETAIL"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 309)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 12)
        Me.Label23.TabIndex = 20038
        Me.Label23.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Location = New System.Drawing.Point(123, 305)
        Me.TxtRemarks.MaxLength = 200
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(200, 22)
        Me.TxtRemarks.TabIndex = 20039
        Me.TxtRemarks.Tag = "Remarks"
        '
        'CmbBarType
        '
        Me.CmbBarType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBarType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBarType.FormattingEnabled = True
        Me.CmbBarType.Location = New System.Drawing.Point(797, 80)
        Me.CmbBarType.Name = "CmbBarType"
        Me.CmbBarType.Size = New System.Drawing.Size(190, 21)
        Me.CmbBarType.TabIndex = 20040
        Me.CmbBarType.Tag = "BarcodeType"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(682, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 12)
        Me.Label24.TabIndex = 20041
        Me.Label24.Text = "Barcode Type:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(345, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 12)
        Me.Label25.TabIndex = 20042
        Me.Label25.Text = "Purchase Rate:"
        '
        'TxtPurRate
        '
        Me.TxtPurRate.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPurRate.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPurRate.EnterColor = System.Drawing.Color.Empty
        Me.TxtPurRate.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPurRate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPurRate.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPurRate.Location = New System.Drawing.Point(460, 30)
        Me.TxtPurRate.MaxLength = 12
        Me.TxtPurRate.MyText = Nothing
        Me.TxtPurRate.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPurRate.Name = "TxtPurRate"
        Me.TxtPurRate.SecurityCode = Nothing
        Me.TxtPurRate.Size = New System.Drawing.Size(200, 22)
        Me.TxtPurRate.TabIndex = 20043
        Me.TxtPurRate.Tag = "PurchaseRate"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(345, 134)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 12)
        Me.Label26.TabIndex = 20044
        Me.Label26.Text = "Other State DP:"
        '
        'TxtOthrSttDP
        '
        Me.TxtOthrSttDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtOthrSttDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtOthrSttDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtOthrSttDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtOthrSttDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOthrSttDP.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOthrSttDP.Location = New System.Drawing.Point(460, 130)
        Me.TxtOthrSttDP.MaxLength = 12
        Me.TxtOthrSttDP.MyText = Nothing
        Me.TxtOthrSttDP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOthrSttDP.Name = "TxtOthrSttDP"
        Me.TxtOthrSttDP.SecurityCode = Nothing
        Me.TxtOthrSttDP.Size = New System.Drawing.Size(200, 22)
        Me.TxtOthrSttDP.TabIndex = 20045
        Me.TxtOthrSttDP.Tag = "OtherStateDP"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(345, 359)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 12)
        Me.Label27.TabIndex = 20046
        Me.Label27.Text = "V.Disc.:"
        '
        'TxtVDisc
        '
        Me.TxtVDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtVDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtVDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtVDisc.Location = New System.Drawing.Point(460, 355)
        Me.TxtVDisc.MaxLength = 12
        Me.TxtVDisc.MyText = Nothing
        Me.TxtVDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVDisc.Name = "TxtVDisc"
        Me.TxtVDisc.SecurityCode = Nothing
        Me.TxtVDisc.Size = New System.Drawing.Size(200, 22)
        Me.TxtVDisc.TabIndex = 20047
        Me.TxtVDisc.Tag = "VDiscount"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 334)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 12)
        Me.Label28.TabIndex = 20048
        Me.Label28.Text = "On Web Site:"
        '
        'CmbOnWbSite
        '
        Me.CmbOnWbSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOnWbSite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbOnWbSite.FormattingEnabled = True
        Me.CmbOnWbSite.Location = New System.Drawing.Point(123, 330)
        Me.CmbOnWbSite.Name = "CmbOnWbSite"
        Me.CmbOnWbSite.Size = New System.Drawing.Size(200, 21)
        Me.CmbOnWbSite.TabIndex = 20049
        Me.CmbOnWbSite.Tag = "OnWebSite"
        '
        'ToolTip1
        '
        '
        'LblProdCommssn
        '
        Me.LblProdCommssn.AutoSize = True
        Me.LblProdCommssn.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProdCommssn.Location = New System.Drawing.Point(345, 284)
        Me.LblProdCommssn.Name = "LblProdCommssn"
        Me.LblProdCommssn.Size = New System.Drawing.Size(60, 12)
        Me.LblProdCommssn.TabIndex = 20051
        Me.LblProdCommssn.Text = "Commission:"
        '
        'TxtProdCommssn
        '
        Me.TxtProdCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtProdCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtProdCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtProdCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdCommssn.LeaveColor = System.Drawing.Color.Empty
        Me.TxtProdCommssn.Location = New System.Drawing.Point(460, 280)
        Me.TxtProdCommssn.MaxLength = 12
        Me.TxtProdCommssn.MyText = Nothing
        Me.TxtProdCommssn.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtProdCommssn.Name = "TxtProdCommssn"
        Me.TxtProdCommssn.SecurityCode = Nothing
        Me.TxtProdCommssn.Size = New System.Drawing.Size(200, 22)
        Me.TxtProdCommssn.TabIndex = 20052
        Me.TxtProdCommssn.Tag = "ProdCommssn"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(8, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 12)
        Me.Label32.TabIndex = 20053
        Me.Label32.Text = "PRODUCT"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.Location = New System.Drawing.Point(345, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 12)
        Me.Label33.TabIndex = 20054
        Me.Label33.Text = "RATE / POINTS"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(682, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 12)
        Me.Label34.TabIndex = 20055
        Me.Label34.Text = "BATCH / BARCODE"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(8, 380)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 12)
        Me.Label35.TabIndex = 20056
        Me.Label35.Text = "OTHER DETAIL"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(682, 234)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 12)
        Me.Label36.TabIndex = 20057
        Me.Label36.Text = "Opening Stock:"
        '
        'TxtOpStkQty
        '
        Me.TxtOpStkQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtOpStkQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtOpStkQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtOpStkQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtOpStkQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtOpStkQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtOpStkQty.Location = New System.Drawing.Point(797, 230)
        Me.TxtOpStkQty.MaxLength = 12
        Me.TxtOpStkQty.MyText = Nothing
        Me.TxtOpStkQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtOpStkQty.Name = "TxtOpStkQty"
        Me.TxtOpStkQty.SecurityCode = Nothing
        Me.TxtOpStkQty.Size = New System.Drawing.Size(190, 22)
        Me.TxtOpStkQty.TabIndex = 20058
        Me.TxtOpStkQty.Tag = "OpStockQty"
        '
        'LblMsg
        '
        Me.LblMsg.AutoSize = False
        Me.LblMsg.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMsg.ForeColor = System.Drawing.Color.Red
        Me.LblMsg.Location = New System.Drawing.Point(3, 22)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(297, 34)
        Me.LblMsg.TabIndex = 20059
        '
        'PnlMsg
        '
        Me.PnlMsg.Controls.Add(Me.LblMsg)
        Me.PnlMsg.Controls.Add(Me.Label20)
        Me.PnlMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMsg.Location = New System.Drawing.Point(682, 373)
        Me.PnlMsg.Name = "PnlMsg"
        Me.PnlMsg.Size = New System.Drawing.Size(305, 60)
        Me.PnlMsg.TabIndex = 20060
        Me.PnlMsg.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(3, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 12)
        Me.Label20.TabIndex = 20061
        Me.Label20.Text = "Message"
        '
        'LblImgMsg
        '
        Me.LblImgMsg.AutoSize = True
        Me.LblImgMsg.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblImgMsg.ForeColor = System.Drawing.Color.DimGray
        Me.LblImgMsg.Location = New System.Drawing.Point(195, 60)
        Me.LblImgMsg.Name = "LblImgMsg"
        Me.LblImgMsg.Size = New System.Drawing.Size(60, 12)
        Me.LblImgMsg.TabIndex = 20062
        Me.LblImgMsg.Text = "(JPG only)"
        '
        'LblAddNew1
        '
        Me.LblAddNew1.AutoSize = True
        Me.LblAddNew1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAddNew1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddNew1.ForeColor = System.Drawing.Color.Blue
        Me.LblAddNew1.Location = New System.Drawing.Point(297, 159)
        Me.LblAddNew1.Name = "LblAddNew1"
        Me.LblAddNew1.Size = New System.Drawing.Size(60, 12)
        Me.LblAddNew1.TabIndex = 20063
        Me.LblAddNew1.Text = "New"
        '
        'LblAddNew
        '
        Me.LblAddNew.AutoSize = True
        Me.LblAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAddNew.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddNew.ForeColor = System.Drawing.Color.Blue
        Me.LblAddNew.Location = New System.Drawing.Point(297, 134)
        Me.LblAddNew.Name = "LblAddNew"
        Me.LblAddNew.Size = New System.Drawing.Size(60, 12)
        Me.LblAddNew.TabIndex = 20064
        Me.LblAddNew.Text = "New"
        '
        'DTPExpDate
        '
        Me.DTPExpDate.CustomFormat = "dd-MMM-yyyy"
        Me.DTPExpDate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.DTPExpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPExpDate.Location = New System.Drawing.Point(797, 205)
        Me.DTPExpDate.Name = "DTPExpDate"
        Me.DTPExpDate.Size = New System.Drawing.Size(130, 22)
        Me.DTPExpDate.TabIndex = 20065
        Me.DTPExpDate.Tag = "ExpDate"
        '
        'DTPMfgDate
        '
        Me.DTPMfgDate.CustomFormat = "dd-MMM-yyyy"
        Me.DTPMfgDate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.DTPMfgDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPMfgDate.Location = New System.Drawing.Point(797, 180)
        Me.DTPMfgDate.Name = "DTPMfgDate"
        Me.DTPMfgDate.Size = New System.Drawing.Size(130, 22)
        Me.DTPMfgDate.TabIndex = 20066
        Me.DTPMfgDate.Tag = "MfgDate"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(682, 209)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 12)
        Me.Label29.TabIndex = 20067
        Me.Label29.Text = "Exp. Date:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(682, 184)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 12)
        Me.Label30.TabIndex = 20068
        Me.Label30.Text = "Mfg. Date:"
        '
        'CmbIsExpirable
        '
        Me.CmbIsExpirable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIsExpirable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbIsExpirable.FormattingEnabled = True
        Me.CmbIsExpirable.Location = New System.Drawing.Point(797, 155)
        Me.CmbIsExpirable.Name = "CmbIsExpirable"
        Me.CmbIsExpirable.Size = New System.Drawing.Size(190, 21)
        Me.CmbIsExpirable.TabIndex = 20069
        Me.CmbIsExpirable.Tag = "IsExpired"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(682, 159)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 12)
        Me.Label37.TabIndex = 20070
        Me.Label37.Text = "Is Expirable:"
        '
        'TxtBID
        '
        Me.TxtBID.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtBID.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBID.EnterColor = System.Drawing.Color.Empty
        Me.TxtBID.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBID.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBID.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBID.Location = New System.Drawing.Point(797, 30)
        Me.TxtBID.MaxLength = 12
        Me.TxtBID.MyText = Nothing
        Me.TxtBID.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBID.Name = "TxtBID"
        Me.TxtBID.SecurityCode = Nothing
        Me.TxtBID.Size = New System.Drawing.Size(190, 22)
        Me.TxtBID.TabIndex = 20071
        Me.TxtBID.Tag = "BId"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(682, 34)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 12)
        Me.Label38.TabIndex = 20072
        Me.Label38.Text = "Batch Id:"
        '
        'TxtBCode
        '
        Me.TxtBCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtBCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBCode.Location = New System.Drawing.Point(797, 105)
        Me.TxtBCode.MaxLength = 30
        Me.TxtBCode.MyText = Nothing
        Me.TxtBCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBCode.Name = "TxtBCode"
        Me.TxtBCode.SecurityCode = Nothing
        Me.TxtBCode.Size = New System.Drawing.Size(190, 22)
        Me.TxtBCode.TabIndex = 20073
        Me.TxtBCode.Tag = "BCode"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(345, 159)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 12)
        Me.Label39.TabIndex = 20074
        Me.Label39.Text = "PTW:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(345, 109)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(60, 12)
        Me.Label40.TabIndex = 20075
        Me.Label40.Text = "DP1:"
        '
        'TxtPTW
        '
        Me.TxtPTW.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPTW.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPTW.EnterColor = System.Drawing.Color.Empty
        Me.TxtPTW.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPTW.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPTW.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPTW.Location = New System.Drawing.Point(460, 155)
        Me.TxtPTW.MaxLength = 12
        Me.TxtPTW.MyText = Nothing
        Me.TxtPTW.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPTW.Name = "TxtPTW"
        Me.TxtPTW.SecurityCode = Nothing
        Me.TxtPTW.Size = New System.Drawing.Size(200, 22)
        Me.TxtPTW.TabIndex = 20076
        '
        'TxtDP1
        '
        Me.TxtDP1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDP1.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDP1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP1.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDP1.Location = New System.Drawing.Point(460, 105)
        Me.TxtDP1.MaxLength = 12
        Me.TxtDP1.MyText = Nothing
        Me.TxtDP1.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDP1.Name = "TxtDP1"
        Me.TxtDP1.SecurityCode = Nothing
        Me.TxtDP1.Size = New System.Drawing.Size(200, 22)
        Me.TxtDP1.TabIndex = 20077
        Me.TxtDP1.Tag = "DP1"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(345, 334)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 12)
        Me.Label41.TabIndex = 20078
        Me.Label41.Text = "Disc. (Rs.):"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(682, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 12)
        Me.Label42.TabIndex = 20079
        Me.Label42.Text = "B.Code:"
        '
        'TxtDiscInRs
        '
        Me.TxtDiscInRs.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscInRs.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscInRs.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscInRs.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscInRs.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscInRs.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDiscInRs.Location = New System.Drawing.Point(460, 330)
        Me.TxtDiscInRs.MaxLength = 12
        Me.TxtDiscInRs.MyText = Nothing
        Me.TxtDiscInRs.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDiscInRs.Name = "TxtDiscInRs"
        Me.TxtDiscInRs.SecurityCode = Nothing
        Me.TxtDiscInRs.Size = New System.Drawing.Size(200, 22)
        Me.TxtDiscInRs.TabIndex = 20080
        Me.TxtDiscInRs.Tag = "DiscInRs"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 406)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 12)
        Me.Label43.TabIndex = 20081
        Me.Label43.Text = "Special Offer:"
        '
        'CmbSpclOffer
        '
        Me.CmbSpclOffer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSpclOffer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSpclOffer.FormattingEnabled = True
        Me.CmbSpclOffer.Location = New System.Drawing.Point(123, 402)
        Me.CmbSpclOffer.Name = "CmbSpclOffer"
        Me.CmbSpclOffer.Size = New System.Drawing.Size(200, 21)
        Me.CmbSpclOffer.TabIndex = 20082
        Me.CmbSpclOffer.Tag = "SpclOffer"
        '
        'CmbHotSell
        '
        Me.CmbHotSell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbHotSell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbHotSell.FormattingEnabled = True
        Me.CmbHotSell.Location = New System.Drawing.Point(123, 427)
        Me.CmbHotSell.Name = "CmbHotSell"
        Me.CmbHotSell.Size = New System.Drawing.Size(200, 21)
        Me.CmbHotSell.TabIndex = 20083
        Me.CmbHotSell.Tag = "HotSell"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 431)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 12)
        Me.Label44.TabIndex = 20084
        Me.Label44.Text = "Hot Sell:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 34)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 12)
        Me.Label45.TabIndex = 20085
        Me.Label45.Text = "User Prod. Code:"
        '
        'TxtUserProdCode
        '
        Me.TxtUserProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUserProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUserProdCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtUserProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUserProdCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUserProdCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUserProdCode.Location = New System.Drawing.Point(123, 30)
        Me.TxtUserProdCode.MaxLength = 20
        Me.TxtUserProdCode.MyText = Nothing
        Me.TxtUserProdCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUserProdCode.Name = "TxtUserProdCode"
        Me.TxtUserProdCode.SecurityCode = Nothing
        Me.TxtUserProdCode.Size = New System.Drawing.Size(200, 22)
        Me.TxtUserProdCode.TabIndex = 20086
        Me.TxtUserProdCode.Tag = "UserProdId"
        '
        'CmbIsForPC
        '
        Me.CmbIsForPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIsForPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbIsForPC.FormattingEnabled = True
        Me.CmbIsForPC.Location = New System.Drawing.Point(123, 452)
        Me.CmbIsForPC.Name = "CmbIsForPC"
        Me.CmbIsForPC.Size = New System.Drawing.Size(200, 21)
        Me.CmbIsForPC.TabIndex = 20087
        Me.CmbIsForPC.Tag = "IsForPC"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 456)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(60, 12)
        Me.Label46.TabIndex = 20088
        Me.Label46.Text = "Is For PC:"
        '
        'CmbIsFlexible
        '
        Me.CmbIsFlexible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIsFlexible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbIsFlexible.FormattingEnabled = True
        Me.CmbIsFlexible.Location = New System.Drawing.Point(123, 477)
        Me.CmbIsFlexible.Name = "CmbIsFlexible"
        Me.CmbIsFlexible.Size = New System.Drawing.Size(200, 21)
        Me.CmbIsFlexible.TabIndex = 20089
        Me.CmbIsFlexible.Tag = "IsFlexible"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 481)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 12)
        Me.Label47.TabIndex = 20090
        Me.Label47.Text = "Is Flexible:"
        '
        'CmbKitRate
        '
        Me.CmbKitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKitRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbKitRate.FormattingEnabled = True
        Me.CmbKitRate.Location = New System.Drawing.Point(123, 502)
        Me.CmbKitRate.Name = "CmbKitRate"
        Me.CmbKitRate.Size = New System.Drawing.Size(200, 21)
        Me.CmbKitRate.TabIndex = 20091
        Me.CmbKitRate.Tag = "CalcKitRate"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 506)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 12)
        Me.Label9.TabIndex = 20092
        Me.Label9.Text = "Kit Rate:"
        '
        'CmbMsgStatus
        '
        Me.CmbMsgStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMsgStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbMsgStatus.FormattingEnabled = True
        Me.CmbMsgStatus.Location = New System.Drawing.Point(123, 552)
        Me.CmbMsgStatus.Name = "CmbMsgStatus"
        Me.CmbMsgStatus.Size = New System.Drawing.Size(200, 21)
        Me.CmbMsgStatus.TabIndex = 20093
        Me.CmbMsgStatus.Tag = "MsgStatus"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 556)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 12)
        Me.Label11.TabIndex = 20094
        Me.Label11.Text = "Msg. Status:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 581)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 12)
        Me.Label10.TabIndex = 20095
        Me.Label10.Text = "Message Text:"
        '
        'TxtMsgText
        '
        Me.TxtMsgText.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtMsgText.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMsgText.EnterColor = System.Drawing.Color.Empty
        Me.TxtMsgText.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtMsgText.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMsgText.LeaveColor = System.Drawing.Color.Empty
        Me.TxtMsgText.Location = New System.Drawing.Point(123, 577)
        Me.TxtMsgText.MaxLength = 200
        Me.TxtMsgText.MyText = Nothing
        Me.TxtMsgText.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtMsgText.Name = "TxtMsgText"
        Me.TxtMsgText.SecurityCode = Nothing
        Me.TxtMsgText.Size = New System.Drawing.Size(200, 22)
        Me.TxtMsgText.TabIndex = 20096
        Me.TxtMsgText.Tag = "MsgText"
        '
        'PnlImage
        '
        Me.PnlImage.Controls.Add(Me.LblImgMsg)
        Me.PnlImage.Controls.Add(Me.PicProduct)
        Me.PnlImage.Controls.Add(Me.LblImageUpload)
        Me.PnlImage.Controls.Add(Me.LnkViewImage)
        Me.PnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlImage.Location = New System.Drawing.Point(345, 405)
        Me.PnlImage.Name = "PnlImage"
        Me.PnlImage.Size = New System.Drawing.Size(300, 170)
        Me.PnlImage.TabIndex = 20097
        '
        'PicProduct
        '
        Me.PicProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicProduct.Location = New System.Drawing.Point(5, 5)
        Me.PicProduct.Name = "PicProduct"
        Me.PicProduct.Size = New System.Drawing.Size(180, 158)
        Me.PicProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProduct.TabIndex = 20098
        '
        'LblImageUpload
        '
        Me.LblImageUpload.AutoSize = True
        Me.LblImageUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblImageUpload.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblImageUpload.ForeColor = System.Drawing.Color.Blue
        Me.LblImageUpload.Location = New System.Drawing.Point(195, 10)
        Me.LblImageUpload.Name = "LblImageUpload"
        Me.LblImageUpload.Size = New System.Drawing.Size(60, 12)
        Me.LblImageUpload.TabIndex = 20099
        Me.LblImageUpload.Text = "Upload Image"
        '
        'LnkViewImage
        '
        Me.LnkViewImage.AutoSize = True
        Me.LnkViewImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkViewImage.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkViewImage.ForeColor = System.Drawing.Color.Blue
        Me.LnkViewImage.Location = New System.Drawing.Point(195, 35)
        Me.LnkViewImage.Name = "LnkViewImage"
        Me.LnkViewImage.Size = New System.Drawing.Size(60, 12)
        Me.LnkViewImage.TabIndex = 20100
        Me.LnkViewImage.Text = "View Image"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 531)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 12)
        Me.Label12.TabIndex = 20101
        Me.Label12.Text = "Voucher Product:"
        '
        'CmbVoucherProd
        '
        Me.CmbVoucherProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVoucherProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbVoucherProd.FormattingEnabled = True
        Me.CmbVoucherProd.Location = New System.Drawing.Point(123, 527)
        Me.CmbVoucherProd.Name = "CmbVoucherProd"
        Me.CmbVoucherProd.Size = New System.Drawing.Size(200, 21)
        Me.CmbVoucherProd.TabIndex = 20102
        Me.CmbVoucherProd.Tag = "IsVProd"
        '
        'LblIssuePin
        '
        Me.LblIssuePin.AutoSize = True
        Me.LblIssuePin.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIssuePin.Location = New System.Drawing.Point(8, 234)
        Me.LblIssuePin.Name = "LblIssuePin"
        Me.LblIssuePin.Size = New System.Drawing.Size(60, 12)
        Me.LblIssuePin.TabIndex = 20103
        Me.LblIssuePin.Text = "Issue Pin:"
        '
        'CmbIssuePin
        '
        Me.CmbIssuePin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIssuePin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbIssuePin.FormattingEnabled = True
        Me.CmbIssuePin.Location = New System.Drawing.Point(123, 230)
        Me.CmbIssuePin.Name = "CmbIssuePin"
        Me.CmbIssuePin.Size = New System.Drawing.Size(200, 21)
        Me.CmbIssuePin.TabIndex = 20104
        Me.CmbIssuePin.Tag = "PinIssue"
        '
        'LblKit
        '
        Me.LblKit.AutoSize = True
        Me.LblKit.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKit.Location = New System.Drawing.Point(8, 209)
        Me.LblKit.Name = "LblKit"
        Me.LblKit.Size = New System.Drawing.Size(60, 12)
        Me.LblKit.TabIndex = 20105
        Me.LblKit.Text = "Kit:"
        '
        'CmbKit
        '
        Me.CmbKit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbKit.FormattingEnabled = True
        Me.CmbKit.Location = New System.Drawing.Point(123, 205)
        Me.CmbKit.Name = "CmbKit"
        Me.CmbKit.Size = New System.Drawing.Size(200, 21)
        Me.CmbKit.TabIndex = 20106
        Me.CmbKit.Tag = "KitId"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(682, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 12)
        Me.Label48.TabIndex = 20107
        Me.Label48.Text = "Batch No.:"
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBatchNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBatchNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtBatchNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBatchNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBatchNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBatchNo.Location = New System.Drawing.Point(797, 55)
        Me.TxtBatchNo.MaxLength = 30
        Me.TxtBatchNo.MyText = Nothing
        Me.TxtBatchNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.SecurityCode = Nothing
        Me.TxtBatchNo.Size = New System.Drawing.Size(190, 22)
        Me.TxtBatchNo.TabIndex = 20108
        Me.TxtBatchNo.Tag = "BatchNo"
        '
        'TxtHSNCode
        '
        Me.TxtHSNCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtHSNCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtHSNCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtHSNCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtHSNCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.Location = New System.Drawing.Point(797, 308)
        Me.TxtHSNCode.MaxLength = 20
        Me.TxtHSNCode.MyText = Nothing
        Me.TxtHSNCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.Name = "TxtHSNCode"
        Me.TxtHSNCode.SecurityCode = Nothing
        Me.TxtHSNCode.Size = New System.Drawing.Size(190, 22)
        Me.TxtHSNCode.TabIndex = 20109
        Me.TxtHSNCode.Tag = "HSNCode"
        '
        'LblHSNCode
        '
        Me.LblHSNCode.AutoSize = True
        Me.LblHSNCode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHSNCode.Location = New System.Drawing.Point(682, 312)
        Me.LblHSNCode.Name = "LblHSNCode"
        Me.LblHSNCode.Size = New System.Drawing.Size(60, 12)
        Me.LblHSNCode.TabIndex = 20110
        Me.LblHSNCode.Text = "HSN Code:"
        '
        'LblUOM
        '
        Me.LblUOM.AutoSize = True
        Me.LblUOM.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUOM.Location = New System.Drawing.Point(682, 337)
        Me.LblUOM.Name = "LblUOM"
        Me.LblUOM.Size = New System.Drawing.Size(60, 12)
        Me.LblUOM.TabIndex = 20111
        Me.LblUOM.Text = "UOM:"
        '
        'TxtUOM
        '
        Me.TxtUOM.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUOM.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUOM.EnterColor = System.Drawing.Color.Empty
        Me.TxtUOM.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUOM.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUOM.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUOM.Location = New System.Drawing.Point(797, 333)
        Me.TxtUOM.MaxLength = 20
        Me.TxtUOM.MyText = Nothing
        Me.TxtUOM.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUOM.Name = "TxtUOM"
        Me.TxtUOM.SecurityCode = Nothing
        Me.TxtUOM.Size = New System.Drawing.Size(190, 22)
        Me.TxtUOM.TabIndex = 20112
        Me.TxtUOM.Tag = "UOM"
        '
        'CmbGST
        '
        Me.CmbGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbGST.FormattingEnabled = True
        Me.CmbGST.Location = New System.Drawing.Point(797, 283)
        Me.CmbGST.Name = "CmbGST"
        Me.CmbGST.Size = New System.Drawing.Size(190, 21)
        Me.CmbGST.TabIndex = 20113
        Me.CmbGST.Tag = "VATTax"
        '
        'LblTaxCategory
        '
        Me.LblTaxCategory.AutoSize = True
        Me.LblTaxCategory.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxCategory.Location = New System.Drawing.Point(682, 287)
        Me.LblTaxCategory.Name = "LblTaxCategory"
        Me.LblTaxCategory.Size = New System.Drawing.Size(60, 12)
        Me.LblTaxCategory.TabIndex = 20114
        Me.LblTaxCategory.Text = "Tax Category:"
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(123, 255)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(200, 21)
        Me.CmbItemType.TabIndex = 20115
        Me.CmbItemType.Tag = "ItemType"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 259)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 12)
        Me.Label19.TabIndex = 20116
        Me.Label19.Text = "Item Type:"
        '
        'BtnUpdatePV
        '
        Me.BtnUpdatePV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdatePV.Location = New System.Drawing.Point(836, 585)
        Me.BtnUpdatePV.Name = "BtnUpdatePV"
        Me.BtnUpdatePV.Size = New System.Drawing.Size(95, 24)
        Me.BtnUpdatePV.TabIndex = 20117
        Me.BtnUpdatePV.Text = "Update PV"
        Me.BtnUpdatePV.UseVisualStyleBackColor = True
        '
        'FrmProductMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmProductMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Master"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlMsg.ResumeLayout(False)
        Me.PnlMsg.PerformLayout()
        Me.PnlImage.ResumeLayout(False)
        Me.PnlImage.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
