Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.ChkBxUseFPVoucher = New System.Windows.Forms.CheckBox
        Me.ChkBxGenGSTR = New System.Windows.Forms.CheckBox
        Me.CmbProductType = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PnlPayMode = New System.Windows.Forms.Panel
        Me.TxtFPVoucherRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtFPVoucherAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.TxtFPVoucherAmt = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxFPVoucher = New System.Windows.Forms.CheckBox
        Me.TxtCBRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtCBAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtCBAmt = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxCashBack = New System.Windows.Forms.CheckBox
        Me.TxtEPPRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TxtEPPAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.TxtEPPAmt = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxEPP = New System.Windows.Forms.CheckBox
        Me.TxtVRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.TxtCouponAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TxtNoOfCoupons = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxCouponDisc = New System.Windows.Forms.CheckBox
        Me.CmbCard = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TxtSCard = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalPay = New System.Windows.Forms.Label
        Me.LblActvBankName = New System.Windows.Forms.Label
        Me.LnkLblHide = New System.Windows.Forms.LinkLabel
        Me.TxtNarration = New NewTexBoxControl.BISPLTextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.DTPDD = New System.Windows.Forms.DateTimePicker
        Me.DTPChq = New System.Windows.Forms.DateTimePicker
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.CmbDDBank = New System.Windows.Forms.ComboBox
        Me.CmbChqBank = New System.Windows.Forms.ComboBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TxtDDNo = New NewTexBoxControl.BISPLTextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.TxtDrCrCardNo = New NewTexBoxControl.BISPLTextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TxtVAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.TxtWRemBal = New NewTexBoxControl.BISPLTextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtWAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TxtChqNo = New NewTexBoxControl.BISPLTextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TxtIFSCCode = New NewTexBoxControl.BISPLTextBox
        Me.TxtAcNo = New NewTexBoxControl.BISPLTextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TxtCreditAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtWalletAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtVoucherAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.TxtCrDrAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtDDAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtChqAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtBankAmt = New NewTexBoxControl.BISPLTextBox
        Me.CmbBank = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.ChkBxWallet = New System.Windows.Forms.CheckBox
        Me.ChkBxVoucher = New System.Windows.Forms.CheckBox
        Me.ChkBxDrCrCard = New System.Windows.Forms.CheckBox
        Me.ChkBxCredit = New System.Windows.Forms.CheckBox
        Me.ChkBxDD = New System.Windows.Forms.CheckBox
        Me.ChkBxChq = New System.Windows.Forms.CheckBox
        Me.ChkBxBank = New System.Windows.Forms.CheckBox
        Me.ChkBxUseCashBack = New System.Windows.Forms.CheckBox
        Me.LblIGSTAmt = New System.Windows.Forms.Label
        Me.TxtTotalIGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.LblCGSTAmt = New System.Windows.Forms.Label
        Me.TxtTotalCGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.LblSGSTAmt = New System.Windows.Forms.Label
        Me.TxtTotalTaxAmt = New NewTexBoxControl.BISPLTextBox
        Me.LVItem = New System.Windows.Forms.ListView
        Me.ClmHdrProdCode = New System.Windows.Forms.ColumnHeader
        Me.ClmHdrProdName = New System.Windows.Forms.ColumnHeader
        Me.ClmHdrPRate = New System.Windows.Forms.ColumnHeader
        Me.ClmHdrMRP = New System.Windows.Forms.ColumnHeader
        Me.ClmHdrDP = New System.Windows.Forms.ColumnHeader
        Me.TxtCGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtCGSTPer = New NewTexBoxControl.BISPLTextBox
        Me.LblCGST = New System.Windows.Forms.Label
        Me.TxtTtlTaxAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalTaxAmt = New System.Windows.Forms.Label
        Me.TxtIGSTAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtIGSTPer = New NewTexBoxControl.BISPLTextBox
        Me.LblIGST = New System.Windows.Forms.Label
        Me.TxtTaxAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtTaxPer = New NewTexBoxControl.BISPLTextBox
        Me.LblSGST = New System.Windows.Forms.Label
        Me.TxtUOM = New NewTexBoxControl.BISPLTextBox
        Me.TxtHSNCode = New NewTexBoxControl.BISPLTextBox
        Me.TxtTotalVProdAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.ChkBxUseCash = New System.Windows.Forms.CheckBox
        Me.LblTotalRecords = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.LblRetToCust = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TxtRecvAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.PnlPrint = New System.Windows.Forms.Panel
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.Label83 = New System.Windows.Forms.Label
        Me.RbPOSBill = New System.Windows.Forms.RadioButton
        Me.RbA4Bill = New System.Windows.Forms.RadioButton
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox
        Me.LblMsgMinBill = New System.Windows.Forms.Label
        Me.ChkBxUseEPP = New System.Windows.Forms.CheckBox
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox
        Me.PnlProdVoucher = New System.Windows.Forms.Panel
        Me.LblMaxDiscount = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblBillAmt = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblVValue = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.lblDisc = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.lblAvalBal = New System.Windows.Forms.Label
        Me.LblAllowIdHeading = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtMobileNo = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxSMS = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtCommssnOn = New NewTexBoxControl.BISPLTextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtCmmssnAsTDisc = New NewTexBoxControl.BISPLTextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.LblCommssnRecvdAmt = New System.Windows.Forms.Label
        Me.LblCommssnRecvd = New System.Windows.Forms.Label
        Me.LnkLblPayMode = New System.Windows.Forms.LinkLabel
        Me.CmbBillType = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtSType = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalBV = New System.Windows.Forms.Label
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox
        Me.BtnHoldBill = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnReset = New System.Windows.Forms.Button
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.TxtFormNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtDP1 = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.LblNetPayable = New System.Windows.Forms.Label
        Me.TxtCashAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtDelvPlace = New NewTexBoxControl.BISPLTextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.LblAvailQty = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.TxtTaxType = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalVDisc = New System.Windows.Forms.Label
        Me.TxtTotalVDiscount = New NewTexBoxControl.BISPLTextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtVDiscount = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalFPoint = New System.Windows.Forms.Label
        Me.TxtTotalFPoint = New NewTexBoxControl.BISPLTextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TxtFPoint = New NewTexBoxControl.BISPLTextBox
        Me.CmbInvoiceType = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TxtTaxExcldDP = New NewTexBoxControl.BISPLTextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TxtCommssnAmt = New NewTexBoxControl.BISPLTextBox
        Me.TxtTotalCommssn = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalPV = New System.Windows.Forms.Label
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalRP = New System.Windows.Forms.Label
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox
        Me.LblTotalCV = New System.Windows.Forms.Label
        Me.TxtTotalCV = New NewTexBoxControl.BISPLTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TxtCommssn = New NewTexBoxControl.BISPLTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtRP = New NewTexBoxControl.BISPLTextBox
        Me.TxtPV = New NewTexBoxControl.BISPLTextBox
        Me.TxtCV = New NewTexBoxControl.BISPLTextBox
        Me.TxtBV = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtPartyStateCode = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxCForm = New System.Windows.Forms.CheckBox
        Me.TxtPartyGroupId = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnClear = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDP = New NewTexBoxControl.BISPLTextBox
        Me.TxtBarcode = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtBillNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtMRP = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtTotalAmount = New NewTexBoxControl.BISPLTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtTradeDisc = New NewTexBoxControl.BISPLTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtAmount = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDiscAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtDiscPer = New NewTexBoxControl.BISPLTextBox
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.LblPrdDltLine = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPDate = New System.Windows.Forms.DateTimePicker
        Me.LblPartyNm = New System.Windows.Forms.Label
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox
        Me.LblRefNo = New System.Windows.Forms.Label
        Me.TxtRefNo = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtProdCode = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbBarcode = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtQty = New NewTexBoxControl.BISPLTextBox
        Me.TxtPurRate = New NewTexBoxControl.BISPLTextBox
        Me.GridData = New FlexCell.Grid
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtDiscLessAmt = New NewTexBoxControl.BISPLTextBox
        Me.PnlAmtSmmryBrdr = New System.Windows.Forms.Panel
        Me.TxtCashDiscAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.PnlHdr = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmCard = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.PnlPayMode.SuspendLayout()
        Me.PnlPrint.SuspendLayout()
        Me.PnlProdVoucher.SuspendLayout()
        Me.PnlAmtSmmryBrdr.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.ChkBxUseFPVoucher)
        Me.PnlBorder.Controls.Add(Me.ChkBxGenGSTR)
        Me.PnlBorder.Controls.Add(Me.CmbProductType)
        Me.PnlBorder.Controls.Add(Me.Label20)
        Me.PnlBorder.Controls.Add(Me.PnlPayMode)
        Me.PnlBorder.Controls.Add(Me.ChkBxUseCashBack)
        Me.PnlBorder.Controls.Add(Me.LblIGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalIGSTAmt)
        Me.PnlBorder.Controls.Add(Me.LblCGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCGSTAmt)
        Me.PnlBorder.Controls.Add(Me.LblSGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalTaxAmt)
        Me.PnlBorder.Controls.Add(Me.LVItem)
        Me.PnlBorder.Controls.Add(Me.TxtCGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtCGSTPer)
        Me.PnlBorder.Controls.Add(Me.LblCGST)
        Me.PnlBorder.Controls.Add(Me.TxtTtlTaxAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalAmt)
        Me.PnlBorder.Controls.Add(Me.LblTotalTaxAmt)
        Me.PnlBorder.Controls.Add(Me.TxtIGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtIGSTPer)
        Me.PnlBorder.Controls.Add(Me.LblIGST)
        Me.PnlBorder.Controls.Add(Me.TxtTaxAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTaxPer)
        Me.PnlBorder.Controls.Add(Me.LblSGST)
        Me.PnlBorder.Controls.Add(Me.TxtUOM)
        Me.PnlBorder.Controls.Add(Me.TxtHSNCode)
        Me.PnlBorder.Controls.Add(Me.TxtTotalVProdAmt)
        Me.PnlBorder.Controls.Add(Me.Label87)
        Me.PnlBorder.Controls.Add(Me.ChkBxUseCash)
        Me.PnlBorder.Controls.Add(Me.LblTotalRecords)
        Me.PnlBorder.Controls.Add(Me.Label86)
        Me.PnlBorder.Controls.Add(Me.LblRetToCust)
        Me.PnlBorder.Controls.Add(Me.Label85)
        Me.PnlBorder.Controls.Add(Me.TxtRecvAmt)
        Me.PnlBorder.Controls.Add(Me.Label84)
        Me.PnlBorder.Controls.Add(Me.Label82)
        Me.PnlBorder.Controls.Add(Me.PnlPrint)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.LblMsgMinBill)
        Me.PnlBorder.Controls.Add(Me.ChkBxUseEPP)
        Me.PnlBorder.Controls.Add(Me.CmbBatchNo)
        Me.PnlBorder.Controls.Add(Me.Label81)
        Me.PnlBorder.Controls.Add(Me.Label66)
        Me.PnlBorder.Controls.Add(Me.TxtPassword)
        Me.PnlBorder.Controls.Add(Me.PnlProdVoucher)
        Me.PnlBorder.Controls.Add(Me.LblAllowIdHeading)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtMobileNo)
        Me.PnlBorder.Controls.Add(Me.ChkBxSMS)
        Me.PnlBorder.Controls.Add(Me.Label42)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnOn)
        Me.PnlBorder.Controls.Add(Me.Label41)
        Me.PnlBorder.Controls.Add(Me.TxtCmmssnAsTDisc)
        Me.PnlBorder.Controls.Add(Me.Label44)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvdAmt)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvd)
        Me.PnlBorder.Controls.Add(Me.LnkLblPayMode)
        Me.PnlBorder.Controls.Add(Me.CmbBillType)
        Me.PnlBorder.Controls.Add(Me.Label40)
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
        Me.PnlBorder.Controls.Add(Me.PnlAmtSmmryBrdr)
        Me.PnlBorder.Controls.Add(Me.PnlHdr)
        Me.PnlBorder.Controls.Add(Me.Label24)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1024, 688)
        Me.PnlBorder.TabIndex = 1
        '
        'ChkBxUseFPVoucher
        '
        Me.ChkBxUseFPVoucher.AutoSize = True
        Me.ChkBxUseFPVoucher.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxUseFPVoucher.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxUseFPVoucher.Location = New System.Drawing.Point(358, ClmNo_CommssnOn)
        Me.ChkBxUseFPVoucher.Name = "ChkBxUseFPVoucher"
        Me.ChkBxUseFPVoucher.Size = New System.Drawing.Size(132, 17)
        Me.ChkBxUseFPVoucher.TabIndex = 15204
        Me.ChkBxUseFPVoucher.Text = "USE F.P.Voucher"
        Me.ChkBxUseFPVoucher.UseVisualStyleBackColor = True
        '
        'ChkBxGenGSTR
        '
        Me.ChkBxGenGSTR.AutoSize = True
        Me.ChkBxGenGSTR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxGenGSTR.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxGenGSTR.Location = New System.Drawing.Point(265, 12)
        Me.ChkBxGenGSTR.Name = "ChkBxGenGSTR"
        Me.ChkBxGenGSTR.Size = New System.Drawing.Size(93, 17)
        Me.ChkBxGenGSTR.TabIndex = 8
        Me.ChkBxGenGSTR.Text = "GEN. GSTR"
        Me.ToolTip1.SetToolTip(Me.ChkBxGenGSTR, "Generate GSTR Bill")
        Me.ChkBxGenGSTR.UseVisualStyleBackColor = True
        '
        'CmbProductType
        '
        Me.CmbProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProductType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbProductType.FormattingEnabled = True
        Me.CmbProductType.Location = New System.Drawing.Point(125, 10)
        Me.CmbProductType.Name = "CmbProductType"
        Me.CmbProductType.Size = New System.Drawing.Size(127, 21)
        Me.CmbProductType.TabIndex = 9
        Me.CmbProductType.Tag = "BillType"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(ClmNo_IsCommssnAsTDisc, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 12)
        Me.Label20.TabIndex = 15203
        Me.Label20.Text = "Product Type:"
        '
        'PnlPayMode
        '
        Me.PnlPayMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPayMode.Controls.Add(Me.TxtFPVoucherRemBal)
        Me.PnlPayMode.Controls.Add(Me.Label23)
        Me.PnlPayMode.Controls.Add(Me.TxtFPVoucherAvailBal)
        Me.PnlPayMode.Controls.Add(Me.Label88)
        Me.PnlPayMode.Controls.Add(Me.TxtFPVoucherAmt)
        Me.PnlPayMode.Controls.Add(Me.ChkBxFPVoucher)
        Me.PnlPayMode.Controls.Add(Me.TxtCBRemBal)
        Me.PnlPayMode.Controls.Add(Me.Label18)
        Me.PnlPayMode.Controls.Add(Me.TxtCBAvailBal)
        Me.PnlPayMode.Controls.Add(Me.Label19)
        Me.PnlPayMode.Controls.Add(Me.TxtCBAmt)
        Me.PnlPayMode.Controls.Add(Me.ChkBxCashBack)
        Me.PnlPayMode.Controls.Add(Me.TxtEPPRemBal)
        Me.PnlPayMode.Controls.Add(Me.Label72)
        Me.PnlPayMode.Controls.Add(Me.TxtEPPAvailBal)
        Me.PnlPayMode.Controls.Add(Me.Label73)
        Me.PnlPayMode.Controls.Add(Me.TxtEPPAmt)
        Me.PnlPayMode.Controls.Add(Me.ChkBxEPP)
        Me.PnlPayMode.Controls.Add(Me.TxtVRemBal)
        Me.PnlPayMode.Controls.Add(Me.Label43)
        Me.PnlPayMode.Controls.Add(Me.Label65)
        Me.PnlPayMode.Controls.Add(Me.TxtCouponAmt)
        Me.PnlPayMode.Controls.Add(Me.Label64)
        Me.PnlPayMode.Controls.Add(Me.TxtNoOfCoupons)
        Me.PnlPayMode.Controls.Add(Me.ChkBxCouponDisc)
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
        Me.PnlPayMode.Controls.Add(Me.TxtVAvailBal)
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
        Me.PnlPayMode.Location = New System.Drawing.Point(-1, 242)
        Me.PnlPayMode.Name = "PnlPayMode"
        Me.PnlPayMode.Size = New System.Drawing.Size(855, 270)
        Me.PnlPayMode.TabIndex = 1001
        '
        'TxtFPVoucherRemBal
        '
        Me.TxtFPVoucherRemBal.BackColor = System.Drawing.Color.White
        Me.TxtFPVoucherRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFPVoucherRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPVoucherRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFPVoucherRemBal.Enabled = False
        Me.TxtFPVoucherRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtFPVoucherRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPVoucherRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherRemBal.Location = New System.Drawing.Point(499, 172)
        Me.TxtFPVoucherRemBal.MaxLength = 10
        Me.TxtFPVoucherRemBal.MyText = Nothing
        Me.TxtFPVoucherRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherRemBal.Name = "TxtFPVoucherRemBal"
        Me.TxtFPVoucherRemBal.SecurityCode = Nothing
        Me.TxtFPVoucherRemBal.Size = New System.Drawing.Size(104, 22)
        Me.TxtFPVoucherRemBal.TabIndex = 5954
        Me.TxtFPVoucherRemBal.Tag = "EPPRemBal"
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
        '
        'TxtFPVoucherAvailBal
        '
        Me.TxtFPVoucherAvailBal.BackColor = System.Drawing.Color.White
        Me.TxtFPVoucherAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFPVoucherAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPVoucherAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFPVoucherAvailBal.Enabled = False
        Me.TxtFPVoucherAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtFPVoucherAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPVoucherAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAvailBal.Location = New System.Drawing.Point(311, 173)
        Me.TxtFPVoucherAvailBal.MaxLength = 10
        Me.TxtFPVoucherAvailBal.MyText = Nothing
        Me.TxtFPVoucherAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAvailBal.Name = "TxtFPVoucherAvailBal"
        Me.TxtFPVoucherAvailBal.SecurityCode = Nothing
        Me.TxtFPVoucherAvailBal.Size = New System.Drawing.Size(109, 22)
        Me.TxtFPVoucherAvailBal.TabIndex = 5953
        Me.TxtFPVoucherAvailBal.Tag = "EPPAvailBal"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(251, 177)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(56, 12)
        Me.Label88.TabIndex = 5955
        Me.Label88.Text = "Avail. Bal."
        '
        'TxtFPVoucherAmt
        '
        Me.TxtFPVoucherAmt.AccessibleName = "EP"
        Me.TxtFPVoucherAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFPVoucherAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtFPVoucherAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtFPVoucherAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtFPVoucherAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFPVoucherAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAmt.Location = New System.Drawing.Point(125, 174)
        Me.TxtFPVoucherAmt.MaxLength = 10
        Me.TxtFPVoucherAmt.MyText = Nothing
        Me.TxtFPVoucherAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFPVoucherAmt.Name = "TxtFPVoucherAmt"
        Me.TxtFPVoucherAmt.SecurityCode = Nothing
        Me.TxtFPVoucherAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtFPVoucherAmt.TabIndex = 5952
        Me.TxtFPVoucherAmt.Tag = "ERP"
        '
        'ChkBxFPVoucher
        '
        Me.ChkBxFPVoucher.AccessibleName = "PV"
        Me.ChkBxFPVoucher.AutoSize = True
        Me.ChkBxFPVoucher.Enabled = False
        Me.ChkBxFPVoucher.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxFPVoucher.Location = New System.Drawing.Point(5, 177)
        Me.ChkBxFPVoucher.Name = "ChkBxFPVoucher"
        Me.ChkBxFPVoucher.Size = New System.Drawing.Size(123, 16)
        Me.ChkBxFPVoucher.TabIndex = 5951
        Me.ChkBxFPVoucher.Tag = "FP Voucher"
        Me.ChkBxFPVoucher.Text = "By FP Voucher (PV)"
        Me.ToolTip1.SetToolTip(Me.ChkBxFPVoucher, "By FP Voucher (PV)")
        Me.ChkBxFPVoucher.UseVisualStyleBackColor = True
        '
        'TxtCBRemBal
        '
        Me.TxtCBRemBal.BackColor = System.Drawing.Color.White
        Me.TxtCBRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCBRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCBRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCBRemBal.Enabled = False
        Me.TxtCBRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtCBRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtCBRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCBRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCBRemBal.Location = New System.Drawing.Point(499, 194)
        Me.TxtCBRemBal.MaxLength = 10
        Me.TxtCBRemBal.MyText = Nothing
        Me.TxtCBRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCBRemBal.Name = "TxtCBRemBal"
        Me.TxtCBRemBal.SecurityCode = Nothing
        Me.TxtCBRemBal.Size = New System.Drawing.Size(104, 22)
        Me.TxtCBRemBal.TabIndex = 5948
        Me.TxtCBRemBal.Tag = "CBRemBal"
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
        '
        'TxtCBAvailBal
        '
        Me.TxtCBAvailBal.BackColor = System.Drawing.Color.White
        Me.TxtCBAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCBAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCBAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCBAvailBal.Enabled = False
        Me.TxtCBAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtCBAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtCBAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCBAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCBAvailBal.Location = New System.Drawing.Point(311, 195)
        Me.TxtCBAvailBal.MaxLength = 10
        Me.TxtCBAvailBal.MyText = Nothing
        Me.TxtCBAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCBAvailBal.Name = "TxtCBAvailBal"
        Me.TxtCBAvailBal.SecurityCode = Nothing
        Me.TxtCBAvailBal.Size = New System.Drawing.Size(109, 22)
        Me.TxtCBAvailBal.TabIndex = 5947
        Me.TxtCBAvailBal.Tag = "CBAvailBal"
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
        '
        'TxtCBAmt
        '
        Me.TxtCBAmt.AccessibleName = "CB"
        Me.TxtCBAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCBAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCBAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCBAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCBAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtCBAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCBAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCBAmt.Location = New System.Drawing.Point(125, 196)
        Me.TxtCBAmt.MaxLength = 10
        Me.TxtCBAmt.MyText = Nothing
        Me.TxtCBAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCBAmt.Name = "TxtCBAmt"
        Me.TxtCBAmt.SecurityCode = Nothing
        Me.TxtCBAmt.Size = New System.Drawing.Size(110, 22)
        Me.TxtCBAmt.TabIndex = 5946
        Me.TxtCBAmt.Tag = "Cash Back"
        '
        'ChkBxCashBack
        '
        Me.ChkBxCashBack.AccessibleName = "CB"
        Me.ChkBxCashBack.AutoSize = True
        Me.ChkBxCashBack.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxCashBack.Location = New System.Drawing.Point(5, 199)
        Me.ChkBxCashBack.Name = "ChkBxCashBack"
        Me.ChkBxCashBack.Size = New System.Drawing.Size(116, 16)
        Me.ChkBxCashBack.TabIndex = 5945
        Me.ChkBxCashBack.Tag = "Cash Back"
        Me.ChkBxCashBack.Text = "By Cash Back (CB)"
        Me.ToolTip1.SetToolTip(Me.ChkBxCashBack, "By Cash Back (CB)")
        Me.ChkBxCashBack.UseVisualStyleBackColor = True
        '
        'TxtEPPRemBal
        '
        Me.TxtEPPRemBal.BackColor = System.Drawing.Color.White
        Me.TxtEPPRemBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEPPRemBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtEPPRemBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtEPPRemBal.Enabled = False
        Me.TxtEPPRemBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtEPPRemBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtEPPRemBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEPPRemBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEPPRemBal.Location = New System.Drawing.Point(904, 171)
        Me.TxtEPPRemBal.MaxLength = 10
        Me.TxtEPPRemBal.MyText = Nothing
        Me.TxtEPPRemBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEPPRemBal.Name = "TxtEPPRemBal"
        Me.TxtEPPRemBal.SecurityCode = Nothing
        Me.TxtEPPRemBal.Size = New System.Drawing.Size(32, 22)
        Me.TxtEPPRemBal.TabIndex = 5942
        Me.TxtEPPRemBal.Tag = "EPPRemBal"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(849, 176)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(52, 12)
        Me.Label72.TabIndex = 5944
        Me.Label72.Text = "Rem. Bal."
        Me.Label72.Visible = False
        '
        'TxtEPPAvailBal
        '
        Me.TxtEPPAvailBal.BackColor = System.Drawing.Color.White
        Me.TxtEPPAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEPPAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtEPPAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtEPPAvailBal.Enabled = False
        Me.TxtEPPAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtEPPAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEPPAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.Location = New System.Drawing.Point(811, 172)
        Me.TxtEPPAvailBal.MaxLength = 10
        Me.TxtEPPAvailBal.MyText = Nothing
        Me.TxtEPPAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEPPAvailBal.Name = "TxtEPPAvailBal"
        Me.TxtEPPAvailBal.SecurityCode = Nothing
        Me.TxtEPPAvailBal.Size = New System.Drawing.Size(ClmNo_CommssnOn, 22)
        Me.TxtEPPAvailBal.TabIndex = 5941
        Me.TxtEPPAvailBal.Tag = "EPPAvailBal"
        Me.TxtEPPAvailBal.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(751, 176)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(56, 12)
        Me.Label73.TabIndex = 5943
        Me.Label73.Text = "Avail. Bal."
        Me.Label73.Visible = False
        '
        'TxtEPPAmt
        '
        Me.TxtEPPAmt.AccessibleName = "EP"
        Me.TxtEPPAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEPPAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtEPPAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtEPPAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtEPPAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEPPAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.Location = New System.Drawing.Point(709, 173)
        Me.TxtEPPAmt.MaxLength = 10
        Me.TxtEPPAmt.MyText = Nothing
        Me.TxtEPPAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtEPPAmt.Name = "TxtEPPAmt"
        Me.TxtEPPAmt.SecurityCode = Nothing
        Me.TxtEPPAmt.Size = New System.Drawing.Size(ClmNo_IsVoucherProd, 22)
        Me.TxtEPPAmt.TabIndex = 5940
        Me.TxtEPPAmt.Tag = "ERP"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
