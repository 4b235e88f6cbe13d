Partial Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDiscountBill))
        Me.components = New System.ComponentModel.Container()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PnlPayMode = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.CmbCard = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtSCard = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalPay = New System.Windows.Forms.Label()
        Me.LblActvBankName = New System.Windows.Forms.Label()
        Me.LnkLblHide = New System.Windows.Forms.LinkLabel()
        Me.TxtNarration = New NewTexBoxControl.BISPLTextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.DTPDD = New System.Windows.Forms.DateTimePicker()
        Me.DTPChq = New System.Windows.Forms.DateTimePicker()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.CmbDDBank = New System.Windows.Forms.ComboBox()
        Me.CmbChqBank = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TxtDDNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TxtDrCrCardNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TxtWRemBal = New NewTexBoxControl.BISPLTextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TxtWAvailBal = New NewTexBoxControl.BISPLTextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TxtChqNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TxtIFSCCode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtAcNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TxtCreditAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtWalletAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtVoucherAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxtCrDrAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtDDAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtChqAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBankAmt = New NewTexBoxControl.BISPLTextBox()
        Me.CmbBank = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ChkBxWallet = New System.Windows.Forms.CheckBox()
        Me.ChkBxVoucher = New System.Windows.Forms.CheckBox()
        Me.ChkBxDrCrCard = New System.Windows.Forms.CheckBox()
        Me.ChkBxCredit = New System.Windows.Forms.CheckBox()
        Me.ChkBxDD = New System.Windows.Forms.CheckBox()
        Me.ChkBxChq = New System.Windows.Forms.CheckBox()
        Me.ChkBxBank = New System.Windows.Forms.CheckBox()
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
        Me.LblRetToCust = New System.Windows.Forms.Label()
        Me.TxtRecvAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LblCommssnRecvdAmt = New System.Windows.Forms.Label()
        Me.LblCommssnRecvd = New System.Windows.Forms.Label()
        Me.LnkLblPayMode = New System.Windows.Forms.LinkLabel()
        Me.TxtSType = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalBV = New System.Windows.Forms.Label()
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox()
        Me.BtnHoldBill = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtFormNo = New NewTexBoxControl.BISPLTextBox()
        Me.TxtDP1 = New NewTexBoxControl.BISPLTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LblNetPayable = New System.Windows.Forms.Label()
        Me.TxtCashAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtDelvPlace = New NewTexBoxControl.BISPLTextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LblAvailQty = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtTaxType = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalVDisc = New System.Windows.Forms.Label()
        Me.TxtTotalVDiscount = New NewTexBoxControl.BISPLTextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtVDiscount = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalFPoint = New System.Windows.Forms.Label()
        Me.TxtTotalFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.CmbInvoiceType = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtTaxExcldDP = New NewTexBoxControl.BISPLTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtCommssnAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTotalCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalPV = New System.Windows.Forms.Label()
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalRP = New System.Windows.Forms.Label()
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalCV = New System.Windows.Forms.Label()
        Me.TxtTotalCV = New NewTexBoxControl.BISPLTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtRP = New NewTexBoxControl.BISPLTextBox()
        Me.TxtPV = New NewTexBoxControl.BISPLTextBox()
        Me.TxtCV = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBV = New NewTexBoxControl.BISPLTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtPartyStateCode = New NewTexBoxControl.BISPLTextBox()
        Me.ChkBxCForm = New System.Windows.Forms.CheckBox()
        Me.TxtPartyGroupId = New NewTexBoxControl.BISPLTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtDP = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBarcode = New NewTexBoxControl.BISPLTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtBillNo = New NewTexBoxControl.BISPLTextBox()
        Me.TxtMRP = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox()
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
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblPrdDltLine = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.LblPartyNm = New System.Windows.Forms.Label()
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox()
        Me.LblRefNo = New System.Windows.Forms.Label()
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
        Me.TxtCashDiscAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PnlHdr = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmCard = New System.Windows.Forms.Timer(Me.components)
        Me.TxtVTtlDisc = New NewTexBoxControl.BISPLTextBox()
        Me.TxtVRemDisc = New NewTexBoxControl.BISPLTextBox()
        Me.TxtVUsedDisc = New NewTexBoxControl.BISPLTextBox()
        Me.PnlBorder.SuspendLayout()
        Me.PnlPayMode.SuspendLayout()
        Me.PnlAmtSmmryBrdr.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.Controls.Add(Me.Label20)
        Me.PnlBorder.Controls.Add(Me.PnlPayMode)
        Me.PnlBorder.Controls.Add(Me.TxtTotalTaxAmt)
        Me.PnlBorder.Controls.Add(Me.LVItem)
        Me.PnlBorder.Controls.Add(Me.TxtTotalAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTaxAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTaxPer)
        Me.PnlBorder.Controls.Add(Me.LblRetToCust)
        Me.PnlBorder.Controls.Add(Me.TxtRecvAmt)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.Label44)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvdAmt)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvd)
        Me.PnlBorder.Controls.Add(Me.LnkLblPayMode)
        Me.PnlBorder.Controls.Add(Me.TxtSType)
        Me.PnlBorder.Controls.Add(Me.LblTotalBV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalBV)
        Me.PnlBorder.Controls.Add(Me.BtnHoldBill)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnReset)
        Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
        Me.PnlBorder.Controls.Add(Me.TxtFormNo)
        Me.PnlBorder.Controls.Add(Me.TxtDP1)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.Label55)
        Me.PnlBorder.Controls.Add(Me.LblNetPayable)
        Me.PnlBorder.Controls.Add(Me.TxtCashAmt)
        Me.PnlBorder.Controls.Add(Me.TxtDelvPlace)
        Me.PnlBorder.Controls.Add(Me.Label58)
        Me.PnlBorder.Controls.Add(Me.Label53)
        Me.PnlBorder.Controls.Add(Me.LblAvailQty)
        Me.PnlBorder.Controls.Add(Me.Label52)
        Me.PnlBorder.Controls.Add(Me.TxtTaxType)
        Me.PnlBorder.Controls.Add(Me.LblTotalVDisc)
        Me.PnlBorder.Controls.Add(Me.TxtTotalVDiscount)
        Me.PnlBorder.Controls.Add(Me.Label50)
        Me.PnlBorder.Controls.Add(Me.TxtVDiscount)
        Me.PnlBorder.Controls.Add(Me.LblTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.TxtTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.Label48)
        Me.PnlBorder.Controls.Add(Me.TxtFPoint)
        Me.PnlBorder.Controls.Add(Me.CmbInvoiceType)
        Me.PnlBorder.Controls.Add(Me.Label47)
        Me.PnlBorder.Controls.Add(Me.Label46)
        Me.PnlBorder.Controls.Add(Me.TxtTaxExcldDP)
        Me.PnlBorder.Controls.Add(Me.Label45)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCommssn)
        Me.PnlBorder.Controls.Add(Me.LblTotalPV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalRP)
        Me.PnlBorder.Controls.Add(Me.LblTotalRP)
        Me.PnlBorder.Controls.Add(Me.TxtTotalPV)
        Me.PnlBorder.Controls.Add(Me.LblTotalCV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCV)
        Me.PnlBorder.Controls.Add(Me.Label39)
        Me.PnlBorder.Controls.Add(Me.TxtCommssn)
        Me.PnlBorder.Controls.Add(Me.Label38)
        Me.PnlBorder.Controls.Add(Me.Label37)
        Me.PnlBorder.Controls.Add(Me.Label36)
        Me.PnlBorder.Controls.Add(Me.Label35)
        Me.PnlBorder.Controls.Add(Me.TxtRP)
        Me.PnlBorder.Controls.Add(Me.TxtPV)
        Me.PnlBorder.Controls.Add(Me.TxtCV)
        Me.PnlBorder.Controls.Add(Me.TxtBV)
        Me.PnlBorder.Controls.Add(Me.Label12)
        Me.PnlBorder.Controls.Add(Me.TxtPartyStateCode)
        Me.PnlBorder.Controls.Add(Me.ChkBxCForm)
        Me.PnlBorder.Controls.Add(Me.TxtPartyGroupId)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.BtnClear)
        Me.PnlBorder.Controls.Add(Me.Label34)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.TxtDP)
        Me.PnlBorder.Controls.Add(Me.TxtBarcode)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtBillNo)
        Me.PnlBorder.Controls.Add(Me.TxtMRP)
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.Label32)
        Me.PnlBorder.Controls.Add(Me.Label31)
        Me.PnlBorder.Controls.Add(Me.TxtTotalQty)
        Me.PnlBorder.Controls.Add(Me.Label29)
        Me.PnlBorder.Controls.Add(Me.TxtNetPayable)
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
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.LblPrdDltLine)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.DTPDate)
        Me.PnlBorder.Controls.Add(Me.LblPartyNm)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
        Me.PnlBorder.Controls.Add(Me.LblRefNo)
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
        Me.PnlBorder.Controls.Add(Me.PnlAmtSmmryBrdr)
        Me.PnlBorder.Controls.Add(Me.PnlHdr)
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1024, 688)
        Me.PnlBorder.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(36, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 12)
        Me.Label20.TabIndex = 15203
        Me.Label20.Text = "Product Type:"
        Me.Label20.Visible = False
        '
        'PnlPayMode
        '
        Me.PnlPayMode.Controls.Add(Me.Label23)
        Me.PnlPayMode.Controls.Add(Me.Label18)
        Me.PnlPayMode.Controls.Add(Me.Label19)
        Me.PnlPayMode.Controls.Add(Me.Label72)
        Me.PnlPayMode.Controls.Add(Me.Label73)
        Me.PnlPayMode.Controls.Add(Me.CmbCard)
        Me.PnlPayMode.Controls.Add(Me.Label56)
        Me.PnlPayMode.Controls.Add(Me.TxtSCard)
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
        Me.PnlPayMode.Controls.Add(Me.Label74)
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
        Me.PnlPayMode.Controls.Add(Me.TxtVTtlDisc)
        Me.PnlPayMode.Controls.Add(Me.TxtVRemDisc)
        Me.PnlPayMode.Controls.Add(Me.TxtVUsedDisc)
        Me.PnlPayMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPayMode.Location = New System.Drawing.Point(-1, 242)
        Me.PnlPayMode.Name = "PnlPayMode"
        Me.PnlPayMode.Size = New System.Drawing.Size(855, 270)
        Me.PnlPayMode.TabIndex = 1001
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(444, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 12)
        Me.Label23.TabIndex = 5956
        Me.Label23.Text = "Rem. Bal."
        Me.Label23.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(444, 199)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 12)
        Me.Label18.TabIndex = 5950
        Me.Label18.Text = "Rem. Bal."
        Me.Label18.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(251, 199)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 12)
        Me.Label19.TabIndex = 5949
        Me.Label19.Text = "Avail. Bal."
        Me.Label19.Visible = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(225, 135)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(57, 12)
        Me.Label72.TabIndex = 5908
        Me.Label72.Text = "Total Disc."
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(404, 135)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(55, 12)
        Me.Label73.TabIndex = 5910
        Me.Label73.Text = "Used Disc."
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
        Me.DTPChq.Location = New System.Drawing.Point(499, 41)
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
        Me.CmbChqBank.Location = New System.Drawing.Point(712, 42)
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
        Me.Label76.Size = New System.Drawing.Size(44, 12)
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
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(565, 135)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(68, 12)
        Me.Label74.TabIndex = 5911
        Me.Label74.Text = "Remain Disc."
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
        Me.TxtChqNo.Location = New System.Drawing.Point(311, 41)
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
        Me.Label67.Size = New System.Drawing.Size(43, 12)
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
        Me.TxtChqAmt.Location = New System.Drawing.Point(125, 42)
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
        Me.ChkBxWallet.Location = New System.Drawing.Point(5, 89)
        Me.ChkBxWallet.Name = "ChkBxWallet"
        Me.ChkBxWallet.Size = New System.Drawing.Size(98, 16)
        Me.ChkBxWallet.TabIndex = 1047
        Me.ChkBxWallet.Tag = "Wallet"
        Me.ChkBxWallet.Text = "By Wallet (W)"
        Me.ChkBxWallet.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxWallet, "By Wallet (W)")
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
        Me.ChkBxVoucher.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxVoucher, "By Voucher (V)")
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
        Me.ChkBxDrCrCard.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxDrCrCard, "By Card (CC)")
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
        Me.ChkBxCredit.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxCredit, "Credit (T)")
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
        Me.ChkBxDD.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxDD, "By D.D. (D)")
        '
        'ChkBxChq
        '
        Me.ChkBxChq.AccessibleName = "Q"
        Me.ChkBxChq.AutoSize = True
        Me.ChkBxChq.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxChq.Location = New System.Drawing.Point(5, 45)
        Me.ChkBxChq.Name = "ChkBxChq"
        Me.ChkBxChq.Size = New System.Drawing.Size(97, 16)
        Me.ChkBxChq.TabIndex = 1011
        Me.ChkBxChq.Tag = "Cheque"
        Me.ChkBxChq.Text = "By Cheque (Q)"
        Me.ChkBxChq.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxChq, "By Cheque (Q)")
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
        Me.ChkBxBank.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxBank, "Bank Deposit (BD)")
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
        Me.TxtTotalTaxAmt.Location = New System.Drawing.Point(482, 531)
        Me.TxtTotalTaxAmt.MaxLength = 1000
        Me.TxtTotalTaxAmt.MyText = Nothing
        Me.TxtTotalTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Name = "TxtTotalTaxAmt"
        Me.TxtTotalTaxAmt.SecurityCode = Nothing
        Me.TxtTotalTaxAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtTotalTaxAmt.TabIndex = 15194
        Me.TxtTotalTaxAmt.Tag = "Barcode"
        '
        'LVItem
        '
        Me.LVItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmHdrProdCode, Me.ClmHdrProdName, Me.ClmHdrPRate, Me.ClmHdrMRP, Me.ClmHdrDP})
        Me.LVItem.BackColor = System.Drawing.SystemColors.Info
        Me.LVItem.FullRowSelect = True
        Me.LVItem.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVItem.Location = New System.Drawing.Point(303, 169)
        Me.LVItem.Name = "LVItem"
        Me.LVItem.Size = New System.Drawing.Size(444, 1)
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
        Me.ClmHdrProdName.Width = 420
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
        Me.TxtTotalAmt.Location = New System.Drawing.Point(594, 215)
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
        Me.TxtTaxAmt.Location = New System.Drawing.Point(299, 215)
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
        Me.TxtTaxPer.Location = New System.Drawing.Point(252, 215)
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
        'LblRetToCust
        '
        Me.LblRetToCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetToCust.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetToCust.ForeColor = System.Drawing.Color.Red
        Me.LblRetToCust.Location = New System.Drawing.Point(265, 572)
        Me.LblRetToCust.Name = "LblRetToCust"
        Me.LblRetToCust.Size = New System.Drawing.Size(118, 24)
        Me.LblRetToCust.TabIndex = 5960
        Me.LblRetToCust.Text = "0.00"
        Me.LblRetToCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRecvAmt
        '
        Me.TxtRecvAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRecvAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Location = New System.Drawing.Point(140, 572)
        Me.TxtRecvAmt.MaxLength = 15
        Me.TxtRecvAmt.MyText = Nothing
        Me.TxtRecvAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Name = "TxtRecvAmt"
        Me.TxtRecvAmt.SecurityCode = Nothing
        Me.TxtRecvAmt.Size = New System.Drawing.Size(120, 24)
        Me.TxtRecvAmt.TabIndex = 20010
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
        Me.TxtProdName.Location = New System.Drawing.Point(303, 149)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(236, 22)
        Me.TxtProdName.TabIndex = 25
        Me.TxtProdName.Tag = "ProductName"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(313, 648)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 12)
        Me.Label44.TabIndex = 5848
        Me.Label44.Text = "Total Commssn."
        Me.Label44.Visible = False
        '
        'LblCommssnRecvdAmt
        '
        Me.LblCommssnRecvdAmt.Location = New System.Drawing.Point(395, 663)
        Me.LblCommssnRecvdAmt.Name = "LblCommssnRecvdAmt"
        Me.LblCommssnRecvdAmt.Size = New System.Drawing.Size(120, 22)
        Me.LblCommssnRecvdAmt.TabIndex = 5938
        Me.LblCommssnRecvdAmt.Text = "0"
        Me.LblCommssnRecvdAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCommssnRecvd
        '
        Me.LblCommssnRecvd.AutoSize = True
        Me.LblCommssnRecvd.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCommssnRecvd.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCommssnRecvd.Location = New System.Drawing.Point(392, 648)
        Me.LblCommssnRecvd.Name = "LblCommssnRecvd"
        Me.LblCommssnRecvd.Size = New System.Drawing.Size(118, 13)
        Me.LblCommssnRecvd.TabIndex = 5937
        Me.LblCommssnRecvd.Text = "COMMSSN. RECVD"
        Me.ToolTip1.SetToolTip(Me.LblCommssnRecvd, "Commission Received on Sale")
        '
        'LnkLblPayMode
        '
        Me.LnkLblPayMode.AutoSize = True
        Me.LnkLblPayMode.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblPayMode.Location = New System.Drawing.Point(548, 494)
        Me.LnkLblPayMode.Name = "LnkLblPayMode"
        Me.LnkLblPayMode.Size = New System.Drawing.Size(60, 12)
        Me.LnkLblPayMode.TabIndex = 5929
        Me.LnkLblPayMode.TabStop = True
        Me.LnkLblPayMode.Tag = "PAYMODE"
        Me.LnkLblPayMode.Text = "PAYMODE"
        '
        'TxtSType
        '
        Me.TxtSType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtSType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtSType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtSType.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtSType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtSType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtSType.Location = New System.Drawing.Point(124, 149)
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
        'LblTotalBV
        '
        Me.LblTotalBV.AutoSize = True
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(5, 516)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalBV.TabIndex = 5840
        Me.LblTotalBV.Tag = "Total B.V."
        Me.LblTotalBV.Text = "Total B.V."
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalBV.Enabled = False
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalBV.Location = New System.Drawing.Point(5, 531)
        Me.TxtTotalBV.MaxLength = 1000
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(80, 22)
        Me.TxtTotalBV.TabIndex = 5839
        Me.TxtTotalBV.Tag = "Barcode"
        '
        'BtnHoldBill
        '
        Me.BtnHoldBill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHoldBill.Location = New System.Drawing.Point(577, 572)
        Me.BtnHoldBill.Name = "BtnHoldBill"
        Me.BtnHoldBill.Size = New System.Drawing.Size(56, 24)
        Me.BtnHoldBill.TabIndex = 5891
        Me.BtnHoldBill.Text = "&Hold"
        Me.BtnHoldBill.UseVisualStyleBackColor = True
        Me.BtnHoldBill.Visible = False
        Me.ToolTip1.SetToolTip(Me.BtnHoldBill, "Reset For New Record - (Alt+R)")
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(455, 572)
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
        Me.BtnSave.Location = New System.Drawing.Point(388, 572)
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
        Me.BtnReset.Location = New System.Drawing.Point(525, 572)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(52, 24)
        Me.BtnReset.TabIndex = 85
        Me.BtnReset.Text = "&Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnReset, "Reset For New Record - (Alt+R)")
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.White
        Me.TxtPartyCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.Location = New System.Drawing.Point(124, 58)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(128, 22)
        Me.TxtPartyCode.TabIndex = 18
        Me.TxtPartyCode.Tag = "PartyCode"
        '
        'TxtFormNo
        '
        Me.TxtFormNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFormNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtFormNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFormNo.Enabled = False
        Me.TxtFormNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtFormNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFormNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFormNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtFormNo.Location = New System.Drawing.Point(689, 115)
        Me.TxtFormNo.MyText = Nothing
        Me.TxtFormNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFormNo.Name = "TxtFormNo"
        Me.TxtFormNo.SecurityCode = Nothing
        Me.TxtFormNo.Size = New System.Drawing.Size(55, 22)
        Me.TxtFormNo.TabIndex = 16
        Me.TxtFormNo.Tag = "ProdId"
        Me.TxtFormNo.Visible = False
        '
        'TxtDP1
        '
        Me.TxtDP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDP1.Enabled = False
        Me.TxtDP1.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDP1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP1.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDP1.Location = New System.Drawing.Point(680, 149)
        Me.TxtDP1.MaxLength = 10
        Me.TxtDP1.MyText = Nothing
        Me.TxtDP1.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP1.Name = "TxtDP1"
        Me.TxtDP1.SecurityCode = Nothing
        Me.TxtDP1.Size = New System.Drawing.Size(25, 22)
        Me.TxtDP1.TabIndex = 32
        Me.TxtDP1.Tag = "DP"
        Me.TxtDP1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(599, 644)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 12)
        Me.Label14.TabIndex = 5889
        Me.Label14.Text = "RETURN TO CUSOTMER"
        Me.Label14.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(518, 645)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 12)
        Me.Label13.TabIndex = 5888
        Me.Label13.Text = "Recv. Amount"
        Me.Label13.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(36, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(37, 12)
        Me.Label55.TabIndex = 5886
        Me.Label55.Text = "Name:"
        '
        'LblNetPayable
        '
        Me.LblNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNetPayable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNetPayable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblNetPayable.Location = New System.Drawing.Point(7, 572)
        Me.LblNetPayable.Name = "LblNetPayable"
        Me.LblNetPayable.Size = New System.Drawing.Size(126, 24)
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
        Me.TxtCashAmt.Location = New System.Drawing.Point(772, 531)
        Me.TxtCashAmt.MaxLength = 1000
        Me.TxtCashAmt.MyText = Nothing
        Me.TxtCashAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCashAmt.Name = "TxtCashAmt"
        Me.TxtCashAmt.SecurityCode = Nothing
        Me.TxtCashAmt.Size = New System.Drawing.Size(80, 22)
        Me.TxtCashAmt.TabIndex = 5885
        Me.TxtCashAmt.Tag = "Barcode"
        '
        'TxtDelvPlace
        '
        Me.TxtDelvPlace.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtDelvPlace.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtDelvPlace.EnterColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtDelvPlace.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDelvPlace.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Location = New System.Drawing.Point(85, 489)
        Me.TxtDelvPlace.MaxLength = 1000
        Me.TxtDelvPlace.MyText = Nothing
        Me.TxtDelvPlace.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtDelvPlace.Name = "TxtDelvPlace"
        Me.TxtDelvPlace.SecurityCode = Nothing
        Me.TxtDelvPlace.Size = New System.Drawing.Size(456, 22)
        Me.TxtDelvPlace.TabIndex = 65
        Me.TxtDelvPlace.Tag = "Remarks.."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(5, 494)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 12)
        Me.Label58.TabIndex = 5884
        Me.Label58.Text = "Delivery Place:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(773, 516)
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
        Me.LblAvailQty.Location = New System.Drawing.Point(183, 175)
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
        Me.Label52.Location = New System.Drawing.Point(534, 121)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(44, 10)
        Me.Label52.TabIndex = 5863
        Me.Label52.Text = "TaxType:"
        Me.Label52.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label52, "R.P.")
        '
        'TxtTaxType
        '
        Me.TxtTaxType.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTaxType.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxType.Enabled = False
        Me.TxtTaxType.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxType.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxType.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTaxType.Location = New System.Drawing.Point(539, 126)
        Me.TxtTaxType.MyText = Nothing
        Me.TxtTaxType.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxType.Name = "TxtTaxType"
        Me.TxtTaxType.SecurityCode = Nothing
        Me.TxtTaxType.Size = New System.Drawing.Size(31, 22)
        Me.TxtTaxType.TabIndex = 5862
        Me.TxtTaxType.Tag = "ProdId"
        Me.TxtTaxType.Visible = False
        '
        'LblTotalVDisc
        '
        Me.LblTotalVDisc.AutoSize = True
        Me.LblTotalVDisc.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalVDisc.Location = New System.Drawing.Point(240, 648)
        Me.LblTotalVDisc.Name = "LblTotalVDisc"
        Me.LblTotalVDisc.Size = New System.Drawing.Size(67, 12)
        Me.LblTotalVDisc.TabIndex = 5861
        Me.LblTotalVDisc.Text = "Total V.Disc."
        Me.LblTotalVDisc.Visible = False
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
        Me.TxtTotalVDiscount.Location = New System.Drawing.Point(236, 663)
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
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(315, 121)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(37, 10)
        Me.Label50.TabIndex = 5859
        Me.Label50.Text = "VDisc.:"
        Me.Label50.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label50, "R.P.")
        '
        'TxtVDiscount
        '
        Me.TxtVDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtVDiscount.Enabled = False
        Me.TxtVDiscount.EnterColor = System.Drawing.Color.Empty
        Me.TxtVDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtVDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtVDiscount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtVDiscount.Location = New System.Drawing.Point(317, 126)
        Me.TxtVDiscount.MaxLength = 10
        Me.TxtVDiscount.MyText = Nothing
        Me.TxtVDiscount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtVDiscount.Name = "TxtVDiscount"
        Me.TxtVDiscount.SecurityCode = Nothing
        Me.TxtVDiscount.Size = New System.Drawing.Size(34, 22)
        Me.TxtVDiscount.TabIndex = 5858
        Me.TxtVDiscount.Tag = "VDiscount"
        Me.TxtVDiscount.Visible = False
        Me.ToolTip1.SetToolTip(Me.TxtVDiscount, "Voucher Discount")
        '
        'LblTotalFPoint
        '
        Me.LblTotalFPoint.AutoSize = True
        Me.LblTotalFPoint.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalFPoint.Location = New System.Drawing.Point(163, 648)
        Me.LblTotalFPoint.Name = "LblTotalFPoint"
        Me.LblTotalFPoint.Size = New System.Drawing.Size(70, 12)
        Me.LblTotalFPoint.TabIndex = 5857
        Me.LblTotalFPoint.Text = "Total F.Point"
        Me.LblTotalFPoint.Visible = False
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
        Me.TxtTotalFPoint.Location = New System.Drawing.Point(159, 663)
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
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(271, 121)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(41, 10)
        Me.Label48.TabIndex = 5855
        Me.Label48.Text = "F.Point:"
        Me.Label48.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label48, "Fund Point")
        '
        'TxtFPoint
        '
        Me.TxtFPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtFPoint.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPoint.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFPoint.Enabled = False
        Me.TxtFPoint.EnterColor = System.Drawing.Color.Empty
        Me.TxtFPoint.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtFPoint.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPoint.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtFPoint.Location = New System.Drawing.Point(265, 126)
        Me.TxtFPoint.MaxLength = 10
        Me.TxtFPoint.MyText = Nothing
        Me.TxtFPoint.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.CmbInvoiceType.Location = New System.Drawing.Point(501, 8)
        Me.CmbInvoiceType.Name = "CmbInvoiceType"
        Me.CmbInvoiceType.Size = New System.Drawing.Size(130, 21)
        Me.CmbInvoiceType.TabIndex = 11
        Me.CmbInvoiceType.Tag = "BillType"
        Me.CmbInvoiceType.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(423, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(73, 12)
        Me.Label47.TabIndex = 5853
        Me.Label47.Text = "Invoice Type:"
        Me.Label47.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(467, 121)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 10)
        Me.Label46.TabIndex = 5852
        Me.Label46.Text = "Tax Excld DP:"
        Me.Label46.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label46, "R.P.")
        '
        'TxtTaxExcldDP
        '
        Me.TxtTaxExcldDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxExcldDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxExcldDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTaxExcldDP.Enabled = False
        Me.TxtTaxExcldDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxExcldDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTaxExcldDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxExcldDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTaxExcldDP.Location = New System.Drawing.Point(460, 126)
        Me.TxtTaxExcldDP.MaxLength = 10
        Me.TxtTaxExcldDP.MyText = Nothing
        Me.TxtTaxExcldDP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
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
        Me.Label45.Location = New System.Drawing.Point(392, 121)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(67, 10)
        Me.Label45.TabIndex = 5850
        Me.Label45.Text = "Cmmssn Amt:"
        Me.Label45.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label45, "R.P.")
        '
        'TxtCommssnAmt
        '
        Me.TxtCommssnAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssnAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCommssnAmt.Enabled = False
        Me.TxtCommssnAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssnAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCommssnAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssnAmt.Location = New System.Drawing.Point(387, 126)
        Me.TxtCommssnAmt.MaxLength = 10
        Me.TxtCommssnAmt.MyText = Nothing
        Me.TxtCommssnAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.Name = "TxtCommssnAmt"
        Me.TxtCommssnAmt.SecurityCode = Nothing
        Me.TxtCommssnAmt.Size = New System.Drawing.Size(72, 22)
        Me.TxtCommssnAmt.TabIndex = 5849
        Me.TxtCommssnAmt.Tag = "PR"
        Me.TxtCommssnAmt.Visible = False
        '
        'TxtTotalCommssn
        '
        Me.TxtTotalCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalCommssn.Enabled = False
        Me.TxtTotalCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalCommssn.Location = New System.Drawing.Point(313, 663)
        Me.TxtTotalCommssn.MaxLength = 1000
        Me.TxtTotalCommssn.MyText = Nothing
        Me.TxtTotalCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.Name = "TxtTotalCommssn"
        Me.TxtTotalCommssn.SecurityCode = Nothing
        Me.TxtTotalCommssn.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalCommssn.TabIndex = 5847
        Me.TxtTotalCommssn.Tag = "Barcode"
        Me.TxtTotalCommssn.Visible = False
        '
        'LblTotalPV
        '
        Me.LblTotalPV.AutoSize = True
        Me.LblTotalPV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalPV.Location = New System.Drawing.Point(89, 516)
        Me.LblTotalPV.Name = "LblTotalPV"
        Me.LblTotalPV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalPV.TabIndex = 5846
        Me.LblTotalPV.Text = "Total P.V."
        '
        'TxtTotalRP
        '
        Me.TxtTotalRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalRP.Enabled = False
        Me.TxtTotalRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalRP.Location = New System.Drawing.Point(79, 663)
        Me.TxtTotalRP.MaxLength = 1000
        Me.TxtTotalRP.MyText = Nothing
        Me.TxtTotalRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.Name = "TxtTotalRP"
        Me.TxtTotalRP.SecurityCode = Nothing
        Me.TxtTotalRP.Size = New System.Drawing.Size(81, 22)
        Me.TxtTotalRP.TabIndex = 5845
        Me.TxtTotalRP.Tag = "Total R.P."
        Me.TxtTotalRP.Visible = False
        '
        'LblTotalRP
        '
        Me.LblTotalRP.AutoSize = True
        Me.LblTotalRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRP.Location = New System.Drawing.Point(83, 648)
        Me.LblTotalRP.Name = "LblTotalRP"
        Me.LblTotalRP.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalRP.TabIndex = 5844
        Me.LblTotalRP.Tag = "Total R.P."
        Me.LblTotalRP.Text = "Total R.P."
        Me.LblTotalRP.Visible = False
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
        Me.TxtTotalPV.Location = New System.Drawing.Point(85, 531)
        Me.TxtTotalPV.MaxLength = 1000
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(79, 22)
        Me.TxtTotalPV.TabIndex = 5843
        Me.TxtTotalPV.Tag = "Barcode"
        '
        'LblTotalCV
        '
        Me.LblTotalCV.AutoSize = True
        Me.LblTotalCV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalCV.Location = New System.Drawing.Point(14, 648)
        Me.LblTotalCV.Name = "LblTotalCV"
        Me.LblTotalCV.Size = New System.Drawing.Size(53, 12)
        Me.LblTotalCV.TabIndex = 5842
        Me.LblTotalCV.Text = "Total C.V."
        Me.LblTotalCV.Visible = False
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
        Me.TxtTotalCV.Location = New System.Drawing.Point(5, 663)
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
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(349, 121)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 10)
        Me.Label39.TabIndex = 5838
        Me.Label39.Text = "Cmmssn:"
        Me.Label39.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label39, "R.P.")
        '
        'TxtCommssn
        '
        Me.TxtCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCommssn.Enabled = False
        Me.TxtCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssn.Location = New System.Drawing.Point(352, 126)
        Me.TxtCommssn.MaxLength = 10
        Me.TxtCommssn.MyText = Nothing
        Me.TxtCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.Name = "TxtCommssn"
        Me.TxtCommssn.SecurityCode = Nothing
        Me.TxtCommssn.Size = New System.Drawing.Size(34, 22)
        Me.TxtCommssn.TabIndex = 5837
        Me.TxtCommssn.Tag = "PR"
        Me.TxtCommssn.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(237, 121)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 10)
        Me.Label38.TabIndex = 5836
        Me.Label38.Text = "RP:"
        Me.Label38.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label38, "R.P.")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(202, 121)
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
        Me.Label36.Location = New System.Drawing.Point(167, 121)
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
        Me.Label35.Location = New System.Drawing.Point(133, 121)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 10)
        Me.Label35.TabIndex = 5833
        Me.Label35.Text = "BV:"
        Me.Label35.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label35, "B.V.")
        '
        'TxtRP
        '
        Me.TxtRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRP.Enabled = False
        Me.TxtRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRP.Location = New System.Drawing.Point(230, 126)
        Me.TxtRP.MaxLength = 10
        Me.TxtRP.MyText = Nothing
        Me.TxtRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.Name = "TxtRP"
        Me.TxtRP.SecurityCode = Nothing
        Me.TxtRP.Size = New System.Drawing.Size(34, 22)
        Me.TxtRP.TabIndex = 5832
        Me.TxtRP.Tag = "PR"
        Me.TxtRP.Visible = False
        '
        'TxtPV
        '
        Me.TxtPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPV.Enabled = False
        Me.TxtPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPV.Location = New System.Drawing.Point(195, 126)
        Me.TxtPV.MaxLength = 10
        Me.TxtPV.MyText = Nothing
        Me.TxtPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.Name = "TxtPV"
        Me.TxtPV.SecurityCode = Nothing
        Me.TxtPV.Size = New System.Drawing.Size(34, 22)
        Me.TxtPV.TabIndex = 5831
        Me.TxtPV.Tag = "PV"
        Me.TxtPV.Visible = False
        '
        'TxtCV
        '
        Me.TxtCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCV.Enabled = False
        Me.TxtCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCV.Location = New System.Drawing.Point(160, 126)
        Me.TxtCV.MaxLength = 10
        Me.TxtCV.MyText = Nothing
        Me.TxtCV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.Name = "TxtCV"
        Me.TxtCV.SecurityCode = Nothing
        Me.TxtCV.Size = New System.Drawing.Size(34, 22)
        Me.TxtCV.TabIndex = 5830
        Me.TxtCV.Tag = "CV"
        Me.TxtCV.Visible = False
        '
        'TxtBV
        '
        Me.TxtBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtBV.Enabled = False
        Me.TxtBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtBV.Location = New System.Drawing.Point(125, 126)
        Me.TxtBV.MaxLength = 10
        Me.TxtBV.MyText = Nothing
        Me.TxtBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.Name = "TxtBV"
        Me.TxtBV.SecurityCode = Nothing
        Me.TxtBV.Size = New System.Drawing.Size(34, 22)
        Me.TxtBV.TabIndex = 5829
        Me.TxtBV.Tag = "BV"
        Me.TxtBV.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(637, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 12)
        Me.Label12.TabIndex = 5828
        Me.Label12.Text = "P.StateCode"
        Me.Label12.Visible = False
        '
        'TxtPartyStateCode
        '
        Me.TxtPartyStateCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyStateCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPartyStateCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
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
        Me.BtnClear.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnClear, "Clear - (Alt+L)")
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
        Me.TxtMRP.Size = New System.Drawing.Size(39, 22)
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
        Me.Label32.Size = New System.Drawing.Size(44, 12)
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
        Me.Label26.Size = New System.Drawing.Size(45, 12)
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
        Me.TxtRndOff.Size = New System.Drawing.Size(45, 22)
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
        Me.Label21.Size = New System.Drawing.Size(45, 12)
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
        Me.Label16.Size = New System.Drawing.Size(34, 12)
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
        Me.TxtAmt.TabIndex = 41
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
        Me.TxtDiscAmt.TabIndex = 39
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
        Me.TxtDiscPer.TabIndex = 37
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
        Me.BtnAdd.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BtnAdd, "ADD Product- (Alt+A)")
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
        Me.DTPDate.TabIndex = 13
        Me.DTPDate.Visible = False
        '
        'LblPartyNm
        '
        Me.LblPartyNm.AutoSize = True
        Me.LblPartyNm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPartyNm.Location = New System.Drawing.Point(36, 63)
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
        Me.LblRefNo.Location = New System.Drawing.Point(36, -7)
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
        Me.CmbBarcode.Size = New System.Drawing.Size(39, 21)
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
        Me.TxtQty.TabIndex = 35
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
        Me.GridData.BorderStyle = FlexCell.Grid.BorderStyleEnum.Flat
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 1
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DefaultRowHeight = 20
        Me.GridData.DisplayRowNumber = True
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Location = New System.Drawing.Point(2, 250)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 1
        Me.GridData.SelectionMode = FlexCell.Grid.SelectionModeEnum.ByRow
        Me.GridData.Size = New System.Drawing.Size(738, 216)
        Me.GridData.TabIndex = 125
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 109)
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
        Me.TxtRemarks.Location = New System.Drawing.Point(124, 104)
        Me.TxtRemarks.MaxLength = 1000
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(414, 22)
        Me.TxtRemarks.TabIndex = 19
        Me.TxtRemarks.Tag = "Remarks.."
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(588, 246)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 25)
        Me.Label30.TabIndex = 5812
        Me.Label30.Text = "Amt after Less Disc:"
        Me.Label30.Visible = False
        '
        'TxtDiscLessAmt
        '
        Me.TxtDiscLessAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscLessAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscLessAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscLessAmt.Enabled = False
        Me.TxtDiscLessAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscLessAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscLessAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscLessAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscLessAmt.Location = New System.Drawing.Point(742, 201)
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
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.TxtCashDiscAmt)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.Label28)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.TxtCashDiscPer)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.Label33)
        Me.PnlAmtSmmryBrdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmtSmmryBrdr.Location = New System.Drawing.Point(-3, 478)
        Me.PnlAmtSmmryBrdr.Name = "PnlAmtSmmryBrdr"
        Me.PnlAmtSmmryBrdr.Size = New System.Drawing.Size(857, 122)
        Me.PnlAmtSmmryBrdr.TabIndex = 5816
        '
        'TxtCashDiscAmt
        '
        Me.TxtCashDiscAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCashDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCashDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Location = New System.Drawing.Point(457, 93)
        Me.TxtCashDiscAmt.MaxLength = 1000
        Me.TxtCashDiscAmt.MyText = Nothing
        Me.TxtCashDiscAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Name = "TxtCashDiscAmt"
        Me.TxtCashDiscAmt.SecurityCode = Nothing
        Me.TxtCashDiscAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtCashDiscAmt.TabIndex = 65
        Me.TxtCashDiscAmt.Tag = "Barcode"
        Me.TxtCashDiscAmt.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(461, 78)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 12)
        Me.Label28.TabIndex = 5808
        Me.Label28.Text = "Cash Disc.(-)"
        Me.Label28.Visible = False
        '
        'TxtCashDiscPer
        '
        Me.TxtCashDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCashDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Location = New System.Drawing.Point(400, 93)
        Me.TxtCashDiscPer.MaxLength = 5
        Me.TxtCashDiscPer.MyText = "Discount"
        Me.TxtCashDiscPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Name = "TxtCashDiscPer"
        Me.TxtCashDiscPer.SecurityCode = Nothing
        Me.TxtCashDiscPer.Size = New System.Drawing.Size(59, 22)
        Me.TxtCashDiscPer.TabIndex = 63
        Me.TxtCashDiscPer.Tag = "CashDiscPer"
        Me.TxtCashDiscPer.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(409, 78)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 12)
        Me.Label33.TabIndex = 5823
        Me.Label33.Text = "Disc. (%)"
        Me.Label33.Visible = False
        '
        'PnlHdr
        '
        Me.PnlHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHdr.Location = New System.Drawing.Point(-4, -12)
        Me.PnlHdr.Name = "PnlHdr"
        Me.PnlHdr.Size = New System.Drawing.Size(858, 253)
        Me.PnlHdr.TabIndex = 50
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(747, 206)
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
        Me.Label25.Location = New System.Drawing.Point(673, 154)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 5760
        Me.Label25.Text = "Pur.Rate:"
        Me.Label25.Visible = False
        '
        'ToolTip1
        '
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
        Me.TxtVTtlDisc.Location = New System.Drawing.Point(290, 130)
        Me.TxtVTtlDisc.MaxLength = 10
        Me.TxtVTtlDisc.MyText = Nothing
        Me.TxtVTtlDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVTtlDisc.Name = "TxtVTtlDisc"
        Me.TxtVTtlDisc.SecurityCode = Nothing
        Me.TxtVTtlDisc.Size = New System.Drawing.Size(109, 22)
        Me.TxtVTtlDisc.TabIndex = 1041
        Me.TxtVTtlDisc.Tag = "ChDDNo"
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
        Me.TxtVRemDisc.Location = New System.Drawing.Point(640, 130)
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
        Me.TxtVUsedDisc.Location = New System.Drawing.Point(461, 130)
        Me.TxtVUsedDisc.MaxLength = 10
        Me.TxtVUsedDisc.MyText = Nothing
        Me.TxtVUsedDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtVUsedDisc.Name = "TxtVUsedDisc"
        Me.TxtVUsedDisc.SecurityCode = Nothing
        Me.TxtVUsedDisc.Size = New System.Drawing.Size(87, 22)
        Me.TxtVUsedDisc.TabIndex = 1043
        Me.TxtVUsedDisc.Tag = "ChDDNo"
        '
        'FrmDiscountBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 688)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmDiscountBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Discount Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlPayMode.ResumeLayout(False)
        Me.PnlPayMode.PerformLayout()
        Me.PnlAmtSmmryBrdr.ResumeLayout(False)
        Me.PnlAmtSmmryBrdr.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
