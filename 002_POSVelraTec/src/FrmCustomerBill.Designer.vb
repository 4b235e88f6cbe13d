Partial Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.ChkBxGenGSTR = New System.Windows.Forms.CheckBox()
        Me.CmbTaxType = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PnlPrint = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.RbPOSBill = New System.Windows.Forms.RadioButton()
        Me.RbA4Bill = New System.Windows.Forms.RadioButton()
        Me.LVItem = New System.Windows.Forms.ListView()
        Me.ClmHdrProdCode = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrProdName = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrPRate = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrMRP = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrDP = New System.Windows.Forms.ColumnHeader()
        Me.TxtUOM = New NewTexBoxControl.BISPLTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtHSNCode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtCommssnOn = New NewTexBoxControl.BISPLTextBox()
        Me.TxtCGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtCGSTPer = New NewTexBoxControl.BISPLTextBox()
        Me.LblCGST = New System.Windows.Forms.Label()
        Me.TxtTtlTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalTaxAmt = New System.Windows.Forms.Label()
        Me.TxtIGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtIGSTPer = New NewTexBoxControl.BISPLTextBox()
        Me.LblIGST = New System.Windows.Forms.Label()
        Me.TxtTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTaxPer = New NewTexBoxControl.BISPLTextBox()
        Me.LblSGST = New System.Windows.Forms.Label()
        Me.LblIGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalIGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LblCGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalCGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LblSGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.ChkBxSMS = New System.Windows.Forms.CheckBox()
        Me.LblTotalRecords = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtAddress = New NewTexBoxControl.BISPLTextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtRecvAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ChkBxBillOnDp = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.LblRetToCust = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox()
        Me.BisplTextBox1 = New NewTexBoxControl.BISPLTextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtSType = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalFPoint = New System.Windows.Forms.Label()
        Me.LblCommssnRecvdAmt = New System.Windows.Forms.Label()
        Me.LblCommssnRecvd = New System.Windows.Forms.Label()
        Me.LnkLblPayMode = New System.Windows.Forms.LinkLabel()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.LblTotalBV = New System.Windows.Forms.Label()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.TxtTotalFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.TxtCustCode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtContactNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtDCNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblRefName = New System.Windows.Forms.Label()
        Me.TxtRefName = New NewTexBoxControl.BISPLTextBox()
        Me.LblRefId = New System.Windows.Forms.Label()
        Me.TxtRefIDNo = New NewTexBoxControl.BISPLTextBox()
        Me.LblCustType = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LblNetPayable = New System.Windows.Forms.Label()
        Me.TxtCashAmt = New NewTexBoxControl.BISPLTextBox()
        Me.PnlPayMode = New System.Windows.Forms.Panel()
        Me.CmbCard = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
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
        Me.TxtVRemDisc = New NewTexBoxControl.BISPLTextBox()
        Me.TxtVUsedDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TxtVTtlDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label72 = New System.Windows.Forms.Label()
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
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.CmbInvoiceType = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtTaxExcldDP = New NewTexBoxControl.BISPLTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtCommssnAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtTotalCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalRP = New System.Windows.Forms.Label()
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalPV = New System.Windows.Forms.Label()
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalCV = New System.Windows.Forms.Label()
        Me.TxtTotalCV = New NewTexBoxControl.BISPLTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.Label38 = New System.Windows.Forms.Label()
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
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox()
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
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblPrdDltLine = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.LblPartyNm = New System.Windows.Forms.Label()
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox()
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
        Me.TmCard = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.PnlPrint.SuspendLayout()
        Me.PnlPayMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.ChkBxGenGSTR)
        Me.PnlBorder.Controls.Add(Me.CmbTaxType)
        Me.PnlBorder.Controls.Add(Me.Label18)
        Me.PnlBorder.Controls.Add(Me.PnlPrint)
        Me.PnlBorder.Controls.Add(Me.LVItem)
        Me.PnlBorder.Controls.Add(Me.TxtUOM)
        Me.PnlBorder.Controls.Add(Me.Label42)
        Me.PnlBorder.Controls.Add(Me.TxtHSNCode)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnOn)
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
        Me.PnlBorder.Controls.Add(Me.LblIGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalIGSTAmt)
        Me.PnlBorder.Controls.Add(Me.LblCGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCGSTAmt)
        Me.PnlBorder.Controls.Add(Me.LblSGSTAmt)
        Me.PnlBorder.Controls.Add(Me.TxtTotalTaxAmt)
        Me.PnlBorder.Controls.Add(Me.ChkBxSMS)
        Me.PnlBorder.Controls.Add(Me.LblTotalRecords)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.TxtAddress)
        Me.PnlBorder.Controls.Add(Me.CmbState)
        Me.PnlBorder.Controls.Add(Me.Label40)
        Me.PnlBorder.Controls.Add(Me.TxtRecvAmt)
        Me.PnlBorder.Controls.Add(Me.Label65)
        Me.PnlBorder.Controls.Add(Me.ChkBxBillOnDp)
        Me.PnlBorder.Controls.Add(Me.Label64)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.LblRetToCust)
        Me.PnlBorder.Controls.Add(Me.Label43)
        Me.PnlBorder.Controls.Add(Me.CmbBatchNo)
        Me.PnlBorder.Controls.Add(Me.BisplTextBox1)
        Me.PnlBorder.Controls.Add(Me.Label81)
        Me.PnlBorder.Controls.Add(Me.Label51)
        Me.PnlBorder.Controls.Add(Me.TxtSType)
        Me.PnlBorder.Controls.Add(Me.LblTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvdAmt)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvd)
        Me.PnlBorder.Controls.Add(Me.LnkLblPayMode)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.TxtTotalBV)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.LblTotalBV)
        Me.PnlBorder.Controls.Add(Me.BtnReset)
        Me.PnlBorder.Controls.Add(Me.TxtTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.TxtCustCode)
        Me.PnlBorder.Controls.Add(Me.TxtContactNo)
        Me.PnlBorder.Controls.Add(Me.Label62)
        Me.PnlBorder.Controls.Add(Me.Label56)
        Me.PnlBorder.Controls.Add(Me.Label61)
        Me.PnlBorder.Controls.Add(Me.CmbType)
        Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
        Me.PnlBorder.Controls.Add(Me.Label37)
        Me.PnlBorder.Controls.Add(Me.Label36)
        Me.PnlBorder.Controls.Add(Me.Label35)
        Me.PnlBorder.Controls.Add(Me.TxtDCNo)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.LblRefName)
        Me.PnlBorder.Controls.Add(Me.TxtRefName)
        Me.PnlBorder.Controls.Add(Me.LblRefId)
        Me.PnlBorder.Controls.Add(Me.TxtRefIDNo)
        Me.PnlBorder.Controls.Add(Me.LblCustType)
        Me.PnlBorder.Controls.Add(Me.Label55)
        Me.PnlBorder.Controls.Add(Me.LblNetPayable)
        Me.PnlBorder.Controls.Add(Me.TxtCashAmt)
        Me.PnlBorder.Controls.Add(Me.PnlPayMode)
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
        Me.PnlBorder.Controls.Add(Me.Label48)
        Me.PnlBorder.Controls.Add(Me.TxtFPoint)
        Me.PnlBorder.Controls.Add(Me.CmbInvoiceType)
        Me.PnlBorder.Controls.Add(Me.Label47)
        Me.PnlBorder.Controls.Add(Me.Label46)
        Me.PnlBorder.Controls.Add(Me.TxtTaxExcldDP)
        Me.PnlBorder.Controls.Add(Me.Label45)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnAmt)
        Me.PnlBorder.Controls.Add(Me.Label44)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCommssn)
        Me.PnlBorder.Controls.Add(Me.LblTotalRP)
        Me.PnlBorder.Controls.Add(Me.TxtTotalRP)
        Me.PnlBorder.Controls.Add(Me.LblTotalPV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalPV)
        Me.PnlBorder.Controls.Add(Me.LblTotalCV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCV)
        Me.PnlBorder.Controls.Add(Me.Label39)
        Me.PnlBorder.Controls.Add(Me.TxtCommssn)
        Me.PnlBorder.Controls.Add(Me.Label38)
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
        Me.PnlBorder.Controls.Add(Me.Label33)
        Me.PnlBorder.Controls.Add(Me.TxtCashDiscPer)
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
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.LblPrdDltLine)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.DTPDate)
        Me.PnlBorder.Controls.Add(Me.LblPartyNm)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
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
        Me.PnlBorder.Controls.Add(Me.PnlAmtSmmryBrdr)
        Me.PnlBorder.Controls.Add(Me.PnlHdr)
        Me.PnlBorder.Controls.Add(Me.Label24)
        Me.PnlBorder.Controls.Add(Me.Label25)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1037, 619)
        Me.PnlBorder.TabIndex = 1
        '
        'ChkBxGenGSTR
        '
        Me.ChkBxGenGSTR.AutoSize = True
        Me.ChkBxGenGSTR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxGenGSTR.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxGenGSTR.Location = New System.Drawing.Point(109, ClmNo_IGST)
        Me.ChkBxGenGSTR.Name = "ChkBxGenGSTR"
        Me.ChkBxGenGSTR.Size = New System.Drawing.Size(93, 17)
        Me.ChkBxGenGSTR.TabIndex = 10
        Me.ChkBxGenGSTR.Text = "GEN. GSTR"
        Me.ToolTip1.SetToolTip(Me.ChkBxGenGSTR, "Generate GSTR Bill")
        Me.ChkBxGenGSTR.UseVisualStyleBackColor = True
        '
        'CmbTaxType
        '
        Me.CmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTaxType.FormattingEnabled = True
        Me.CmbTaxType.Location = New System.Drawing.Point(354, ClmNo_ProdTye)
        Me.CmbTaxType.Name = "CmbTaxType"
        Me.CmbTaxType.Size = New System.Drawing.Size(144, 21)
        Me.CmbTaxType.TabIndex = 10
        Me.CmbTaxType.Tag = "BillType"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(281, ClmNo_IGST)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 12)
        Me.Label18.TabIndex = 15206
        Me.Label18.Text = "Tax Type:"
        '
        'PnlPrint
        '
        Me.PnlPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPrint.Controls.Add(Me.BtnClose)
        Me.PnlPrint.Controls.Add(Me.BtnPrint)
        Me.PnlPrint.Controls.Add(Me.Label83)
        Me.PnlPrint.Controls.Add(Me.RbPOSBill)
        Me.PnlPrint.Controls.Add(Me.RbA4Bill)
        Me.PnlPrint.Location = New System.Drawing.Point(-1, 455)
        Me.PnlPrint.Name = "PnlPrint"
        Me.PnlPrint.Size = New System.Drawing.Size(297, 89)
        Me.PnlPrint.TabIndex = 15100
        Me.PnlPrint.Visible = False
        '
        'BtnClose
        '
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.Location = New System.Drawing.Point(73, 57)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(60, 22)
        Me.BtnClose.TabIndex = 15106
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(18, 57)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(53, 22)
        Me.BtnPrint.TabIndex = 15105
        Me.BtnPrint.Text = "&Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Verdana", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label83.Location = New System.Drawing.Point(-2, -1)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(301, 22)
        Me.Label83.TabIndex = 15100
        Me.Label83.Text = " Select Bill Format:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RbPOSBill
        '
        Me.RbPOSBill.AutoSize = True
        Me.RbPOSBill.Font = New System.Drawing.Font("Verdana", 7.75!)
        Me.RbPOSBill.Location = New System.Drawing.Point(147, 32)
        Me.RbPOSBill.Name = "RbPOSBill"
        Me.RbPOSBill.Size = New System.Drawing.Size(114, 17)
        Me.RbPOSBill.TabIndex = 15101
        Me.RbPOSBill.Text = "POS Bill Format"
        Me.RbPOSBill.UseVisualStyleBackColor = True
        '
        'RbA4Bill
        '
        Me.RbA4Bill.AutoSize = True
        Me.RbA4Bill.Checked = True
        Me.RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbA4Bill.Location = New System.Drawing.Point(17, 31)
        Me.RbA4Bill.Name = "RbA4Bill"
        Me.RbA4Bill.Size = New System.Drawing.Size(117, 17)
        Me.RbA4Bill.TabIndex = 15100
        Me.RbA4Bill.TabStop = True
        Me.RbA4Bill.Text = "A4 Bill Format"
        Me.RbA4Bill.UseVisualStyleBackColor = True
        '
        'LVItem
        '
        Me.LVItem.BackColor = System.Drawing.SystemColors.Info
        Me.LVItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmHdrProdCode, Me.ClmHdrProdName, Me.ClmHdrPRate, Me.ClmHdrMRP, Me.ClmHdrDP})
        Me.LVItem.FullRowSelect = True
        Me.LVItem.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVItem.Location = New System.Drawing.Point(288, 176)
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
        'TxtUOM
        '
        Me.TxtUOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtUOM.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUOM.Enabled = False
        Me.TxtUOM.EnterColor = System.Drawing.Color.Empty
        Me.TxtUOM.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUOM.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUOM.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.Location = New System.Drawing.Point(790, 112)
        Me.TxtUOM.MaxLength = 100
        Me.TxtUOM.MyText = Nothing
        Me.TxtUOM.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUOM.Name = "TxtUOM"
        Me.TxtUOM.SecurityCode = Nothing
        Me.TxtUOM.Size = New System.Drawing.Size(70, 22)
        Me.TxtUOM.TabIndex = 15204
        Me.TxtUOM.Tag = "UOM"
        Me.TxtUOM.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(804, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 10)
        Me.Label42.TabIndex = 5944
        Me.Label42.Text = "CmmssnOn"
        Me.ToolTip1.SetToolTip(Me.Label42, "Commission On Amount/Per(%)")
        Me.Label42.Visible = False
        '
        'TxtHSNCode
        '
        Me.TxtHSNCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtHSNCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtHSNCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtHSNCode.Enabled = False
        Me.TxtHSNCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtHSNCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtHSNCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.Location = New System.Drawing.Point(790, 95)
        Me.TxtHSNCode.MaxLength = 100
        Me.TxtHSNCode.MyText = Nothing
        Me.TxtHSNCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.Name = "TxtHSNCode"
        Me.TxtHSNCode.SecurityCode = Nothing
        Me.TxtHSNCode.Size = New System.Drawing.Size(70, 22)
        Me.TxtHSNCode.TabIndex = 5945
        Me.TxtHSNCode.Tag = "HSNCode"
        Me.TxtHSNCode.Visible = False
        '
        'TxtCommssnOn
        '
        Me.TxtCommssnOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtCommssnOn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCommssnOn.Enabled = False
        Me.TxtCommssnOn.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCommssnOn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnOn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.Location = New System.Drawing.Point(810, 72)
        Me.TxtCommssnOn.MyText = Nothing
        Me.TxtCommssnOn.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCommssnOn.Name = "TxtCommssnOn"
        Me.TxtCommssnOn.SecurityCode = Nothing
        Me.TxtCommssnOn.Size = New System.Drawing.Size(31, 22)
        Me.TxtCommssnOn.TabIndex = 5943
        Me.TxtCommssnOn.Tag = "ProdId"
        Me.TxtCommssnOn.Visible = False
        '
        'TxtCGSTAmt
        '
        Me.TxtCGSTAmt.BackColor = System.Drawing.Color.White
        Me.TxtCGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCGSTAmt.Enabled = False
        Me.TxtCGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCGSTAmt.Location = New System.Drawing.Point(156, 222)
        Me.TxtCGSTAmt.MaxLength = 1000
        Me.TxtCGSTAmt.MyText = Nothing
        Me.TxtCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.Name = "TxtCGSTAmt"
        Me.TxtCGSTAmt.SecurityCode = Nothing
        Me.TxtCGSTAmt.Size = New System.Drawing.Size(81, 22)
        Me.TxtCGSTAmt.TabIndex = 15196
        Me.TxtCGSTAmt.Tag = "Barcode"
        Me.TxtCGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCGSTPer
        '
        Me.TxtCGSTPer.BackColor = System.Drawing.Color.White
        Me.TxtCGSTPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCGSTPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCGSTPer.Enabled = False
        Me.TxtCGSTPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCGSTPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCGSTPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCGSTPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCGSTPer.Location = New System.Drawing.Point(110, 222)
        Me.TxtCGSTPer.MaxLength = 1000
        Me.TxtCGSTPer.MyText = Nothing
        Me.TxtCGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTPer.Name = "TxtCGSTPer"
        Me.TxtCGSTPer.SecurityCode = Nothing
        Me.TxtCGSTPer.Size = New System.Drawing.Size(46, 22)
        Me.TxtCGSTPer.TabIndex = 15195
        Me.TxtCGSTPer.Tag = "Barcode"
        Me.TxtCGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblCGST
        '
        Me.LblCGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblCGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblCGST.Location = New System.Drawing.Point(109, 208)
        Me.LblCGST.Name = "LblCGST"
        Me.LblCGST.Size = New System.Drawing.Size(129, ClmNo_CGSTAmt)
        Me.LblCGST.TabIndex = 15201
        Me.LblCGST.Text = "CGST"
        Me.LblCGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTtlTaxAmt
        '
        Me.TxtTtlTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTtlTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTtlTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTtlTaxAmt.Enabled = False
        Me.TxtTtlTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTtlTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTtlTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTtlTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTtlTaxAmt.Location = New System.Drawing.Point(501, 222)
        Me.TxtTtlTaxAmt.MaxLength = 1000
        Me.TxtTtlTaxAmt.MyText = Nothing
        Me.TxtTtlTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTtlTaxAmt.Name = "TxtTtlTaxAmt"
        Me.TxtTtlTaxAmt.SecurityCode = Nothing
        Me.TxtTtlTaxAmt.Size = New System.Drawing.Size(79, 22)
        Me.TxtTtlTaxAmt.TabIndex = 15198
        Me.TxtTtlTaxAmt.Tag = "Barcode"
        Me.TxtTtlTaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.TxtTotalAmt.Location = New System.Drawing.Point(579, 222)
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
        'LblTotalTaxAmt
        '
        Me.LblTotalTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblTotalTaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalTaxAmt.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblTotalTaxAmt.Location = New System.Drawing.Point(500, 208)
        Me.LblTotalTaxAmt.Name = "LblTotalTaxAmt"
        Me.LblTotalTaxAmt.Size = New System.Drawing.Size(183, ClmNo_CGSTAmt)
        Me.LblTotalTaxAmt.TabIndex = 15203
        Me.LblTotalTaxAmt.Text = "TAX AMOUNT     TOTAL AMOUNT"
        Me.LblTotalTaxAmt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtIGSTAmt
        '
        Me.TxtIGSTAmt.BackColor = System.Drawing.Color.White
        Me.TxtIGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIGSTAmt.Enabled = False
        Me.TxtIGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTAmt.Location = New System.Drawing.Point(417, 222)
        Me.TxtIGSTAmt.MaxLength = 1000
        Me.TxtIGSTAmt.MyText = Nothing
        Me.TxtIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.Name = "TxtIGSTAmt"
        Me.TxtIGSTAmt.SecurityCode = Nothing
        Me.TxtIGSTAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtIGSTAmt.TabIndex = 15194
        Me.TxtIGSTAmt.Tag = "Barcode"
        Me.TxtIGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIGSTPer
        '
        Me.TxtIGSTPer.BackColor = System.Drawing.Color.White
        Me.TxtIGSTPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIGSTPer.Enabled = False
        Me.TxtIGSTPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIGSTPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTPer.Location = New System.Drawing.Point(368, 222)
        Me.TxtIGSTPer.MaxLength = 1000
        Me.TxtIGSTPer.MyText = Nothing
        Me.TxtIGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.Name = "TxtIGSTPer"
        Me.TxtIGSTPer.SecurityCode = Nothing
        Me.TxtIGSTPer.Size = New System.Drawing.Size(49, 22)
        Me.TxtIGSTPer.TabIndex = 15192
        Me.TxtIGSTPer.Tag = "Barcode"
        Me.TxtIGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblIGST
        '
        Me.LblIGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblIGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblIGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblIGST.Location = New System.Drawing.Point(367, 208)
        Me.LblIGST.Name = "LblIGST"
        Me.LblIGST.Size = New System.Drawing.Size(134, ClmNo_CGSTAmt)
        Me.LblIGST.TabIndex = 15202
        Me.LblIGST.Text = "IGST"
        Me.LblIGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.TxtTaxAmt.Location = New System.Drawing.Point(284, 222)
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
        Me.TxtTaxPer.Location = New System.Drawing.Point(237, 222)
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
        'LblSGST
        '
        Me.LblSGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblSGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblSGST.Location = New System.Drawing.Point(236, 208)
        Me.LblSGST.Name = "LblSGST"
        Me.LblSGST.Size = New System.Drawing.Size(132, ClmNo_CGSTAmt)
        Me.LblSGST.TabIndex = 15200
        Me.LblSGST.Text = "SGST/UGST"
        Me.LblSGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblIGSTAmt
        '
        Me.LblIGSTAmt.AutoSize = True
        Me.LblIGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGSTAmt.Location = New System.Drawing.Point(798, 492)
        Me.LblIGSTAmt.Name = "LblIGSTAmt"
        Me.LblIGSTAmt.Size = New System.Drawing.Size(72, 12)
        Me.LblIGSTAmt.TabIndex = 15191
        Me.LblIGSTAmt.Text = "IGST Amt(+)"
        '
        'TxtTotalIGSTAmt
        '
        Me.TxtTotalIGSTAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalIGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalIGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalIGSTAmt.Enabled = False
        Me.TxtTotalIGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalIGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalIGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalIGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalIGSTAmt.Location = New System.Drawing.Point(795, 507)
        Me.TxtTotalIGSTAmt.MaxLength = 1000
        Me.TxtTotalIGSTAmt.MyText = Nothing
        Me.TxtTotalIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalIGSTAmt.Name = "TxtTotalIGSTAmt"
        Me.TxtTotalIGSTAmt.SecurityCode = Nothing
        Me.TxtTotalIGSTAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtTotalIGSTAmt.TabIndex = 15190
        Me.TxtTotalIGSTAmt.Tag = "Barcode"
        '
        'LblCGSTAmt
        '
        Me.LblCGSTAmt.AutoSize = True
        Me.LblCGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
