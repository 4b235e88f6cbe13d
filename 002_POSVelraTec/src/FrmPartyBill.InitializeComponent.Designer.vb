Partial Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.LblPartyGSTIN = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ChkBxGenGSTR = New System.Windows.Forms.CheckBox()
        Me.LblWalletBal = New System.Windows.Forms.Label()
        Me.CmbProductType = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblIGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalIGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LblCGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalCGSTAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LblSGSTAmt = New System.Windows.Forms.Label()
        Me.TxtTotalTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.LVItem = New System.Windows.Forms.ListView()
        Me.ClmHdrProdCode = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrProdName = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrPRate = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrMRP = New System.Windows.Forms.ColumnHeader()
        Me.ClmHdrDP = New System.Windows.Forms.ColumnHeader()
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
        Me.TxtUOM = New NewTexBoxControl.BISPLTextBox()
        Me.TxtHSNCode = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalRecords = New System.Windows.Forms.Label()
        Me.TxtRecvAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LblRetToCust = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.BisplTextBox1 = New NewTexBoxControl.BISPLTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxtProdName = New NewTexBoxControl.BISPLTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CmbCourier = New System.Windows.Forms.ComboBox()
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox()
        Me.LblPartyWBal = New System.Windows.Forms.Label()
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LblTotalPV = New System.Windows.Forms.Label()
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LblTotalVDisc = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtTotalVDiscount = New NewTexBoxControl.BISPLTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtMobileNo = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox()
        Me.ChkBxSMS = New System.Windows.Forms.CheckBox()
        Me.TxtCommssnOn = New NewTexBoxControl.BISPLTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtCmmssnAsTDisc = New NewTexBoxControl.BISPLTextBox()
        Me.LblCommssnRecvdAmt = New System.Windows.Forms.Label()
        Me.LnkLblPayMode = New System.Windows.Forms.LinkLabel()
        Me.LblCommssnRecvd = New System.Windows.Forms.Label()
        Me.LblTotalFPoint = New System.Windows.Forms.Label()
        Me.CmbBillType = New System.Windows.Forms.ComboBox()
        Me.TxtTotalCV = New NewTexBoxControl.BISPLTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.LblTotalCV = New System.Windows.Forms.Label()
        Me.TxtFormSTN = New NewTexBoxControl.BISPLTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtTotalFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.LblNetPayable = New System.Windows.Forms.Label()
        Me.TxtCashAmt = New NewTexBoxControl.BISPLTextBox()
        Me.PnlPayMode = New System.Windows.Forms.Panel()
        Me.CmbCard = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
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
        Me.LblDeliveryPlace = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LblAvailQty = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtTaxType = New NewTexBoxControl.BISPLTextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtVDiscount = New NewTexBoxControl.BISPLTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtFPoint = New NewTexBoxControl.BISPLTextBox()
        Me.CmbInvoiceType = New System.Windows.Forms.ComboBox()
        Me.LblInvoiceType = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtTaxExcldDP = New NewTexBoxControl.BISPLTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtCommssnAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtTotalCommssn = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalRP = New System.Windows.Forms.Label()
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalBV = New System.Windows.Forms.Label()
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox()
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
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtCashDiscPer = New NewTexBoxControl.BISPLTextBox()
        Me.TxtSType = New NewTexBoxControl.BISPLTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtDP = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBarcode = New NewTexBoxControl.BISPLTextBox()
        Me.LblDP = New System.Windows.Forms.Label()
        Me.TxtBillNo = New NewTexBoxControl.BISPLTextBox()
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
        Me.LblPrdDltLine = New System.Windows.Forms.Label()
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
        Me.PnlBorder.SuspendLayout()
        Me.PnlPayMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.Controls.Add(Me.LblPartyGSTIN)
        Me.PnlBorder.Controls.Add(Me.Label19)
        Me.PnlBorder.Controls.Add(Me.ChkBxGenGSTR)
        Me.PnlBorder.Controls.Add(Me.LblWalletBal)
        Me.PnlBorder.Controls.Add(Me.CmbProductType)
        Me.PnlBorder.Controls.Add(Me.Label18)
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
        Me.PnlBorder.Controls.Add(Me.LblTotalRecords)
        Me.PnlBorder.Controls.Add(Me.TxtRecvAmt)
        Me.PnlBorder.Controls.Add(Me.Label65)
        Me.PnlBorder.Controls.Add(Me.Label64)
        Me.PnlBorder.Controls.Add(Me.LblRetToCust)
        Me.PnlBorder.Controls.Add(Me.Label51)
        Me.PnlBorder.Controls.Add(Me.BisplTextBox1)
        Me.PnlBorder.Controls.Add(Me.Label55)
        Me.PnlBorder.Controls.Add(Me.TxtProdName)
        Me.PnlBorder.Controls.Add(Me.Label49)
        Me.PnlBorder.Controls.Add(Me.CmbCourier)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
        Me.PnlBorder.Controls.Add(Me.LblPartyWBal)
        Me.PnlBorder.Controls.Add(Me.CmbBatchNo)
        Me.PnlBorder.Controls.Add(Me.Label61)
        Me.PnlBorder.Controls.Add(Me.LblTotalPV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalPV)
        Me.PnlBorder.Controls.Add(Me.Label43)
        Me.PnlBorder.Controls.Add(Me.LblTotalVDisc)
        Me.PnlBorder.Controls.Add(Me.Label42)
        Me.PnlBorder.Controls.Add(Me.TxtTotalVDiscount)
        Me.PnlBorder.Controls.Add(Me.Label31)
        Me.PnlBorder.Controls.Add(Me.TxtMobileNo)
        Me.PnlBorder.Controls.Add(Me.TxtTotalQty)
        Me.PnlBorder.Controls.Add(Me.ChkBxSMS)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnOn)
        Me.PnlBorder.Controls.Add(Me.Label41)
        Me.PnlBorder.Controls.Add(Me.TxtCmmssnAsTDisc)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvdAmt)
        Me.PnlBorder.Controls.Add(Me.LnkLblPayMode)
        Me.PnlBorder.Controls.Add(Me.LblCommssnRecvd)
        Me.PnlBorder.Controls.Add(Me.LblTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.CmbBillType)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCV)
        Me.PnlBorder.Controls.Add(Me.Label40)
        Me.PnlBorder.Controls.Add(Me.LblTotalCV)
        Me.PnlBorder.Controls.Add(Me.TxtFormSTN)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtTotalFPoint)
        Me.PnlBorder.Controls.Add(Me.LblNetPayable)
        Me.PnlBorder.Controls.Add(Me.TxtCashAmt)
        Me.PnlBorder.Controls.Add(Me.PnlPayMode)
        Me.PnlBorder.Controls.Add(Me.TxtDelvPlace)
        Me.PnlBorder.Controls.Add(Me.LblDeliveryPlace)
        Me.PnlBorder.Controls.Add(Me.Label53)
        Me.PnlBorder.Controls.Add(Me.LblAvailQty)
        Me.PnlBorder.Controls.Add(Me.Label52)
        Me.PnlBorder.Controls.Add(Me.TxtTaxType)
        Me.PnlBorder.Controls.Add(Me.Label50)
        Me.PnlBorder.Controls.Add(Me.TxtVDiscount)
        Me.PnlBorder.Controls.Add(Me.Label48)
        Me.PnlBorder.Controls.Add(Me.TxtFPoint)
        Me.PnlBorder.Controls.Add(Me.CmbInvoiceType)
        Me.PnlBorder.Controls.Add(Me.LblInvoiceType)
        Me.PnlBorder.Controls.Add(Me.Label46)
        Me.PnlBorder.Controls.Add(Me.TxtTaxExcldDP)
        Me.PnlBorder.Controls.Add(Me.Label45)
        Me.PnlBorder.Controls.Add(Me.TxtCommssnAmt)
        Me.PnlBorder.Controls.Add(Me.Label44)
        Me.PnlBorder.Controls.Add(Me.TxtTotalCommssn)
        Me.PnlBorder.Controls.Add(Me.LblTotalRP)
        Me.PnlBorder.Controls.Add(Me.TxtTotalRP)
        Me.PnlBorder.Controls.Add(Me.LblTotalBV)
        Me.PnlBorder.Controls.Add(Me.TxtTotalBV)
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
        Me.PnlBorder.Controls.Add(Me.Label33)
        Me.PnlBorder.Controls.Add(Me.TxtCashDiscPer)
        Me.PnlBorder.Controls.Add(Me.TxtSType)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.TxtDP)
        Me.PnlBorder.Controls.Add(Me.TxtBarcode)
        Me.PnlBorder.Controls.Add(Me.LblDP)
        Me.PnlBorder.Controls.Add(Me.TxtBillNo)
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
        Me.PnlBorder.Controls.Add(Me.LblPrdDltLine)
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
        Me.PnlBorder.Controls.Add(Me.PnlAmtSmmryBrdr)
        Me.PnlBorder.Controls.Add(Me.PnlHdr)
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1018, 619)
        Me.PnlBorder.TabIndex = 1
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
        'LblWalletBal
        '
        Me.LblWalletBal.Font = New System.Drawing.Font("Rockwell", 15.25!, System.Drawing.FontStyle.Bold)
        Me.LblWalletBal.ForeColor = System.Drawing.Color.Green
        Me.LblWalletBal.Location = New System.Drawing.Point(525, 63)
        Me.LblWalletBal.Name = "LblWalletBal"
        Me.LblWalletBal.Size = New System.Drawing.Size(150, 23)
        Me.LblWalletBal.TabIndex = 5953
        Me.LblWalletBal.Tag = "0.00"
        Me.LblWalletBal.Text = "0.00"
        Me.LblWalletBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRecvAmt
        '
        Me.TxtRecvAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRecvAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Location = New System.Drawing.Point(342, 551)
        Me.TxtRecvAmt.MaxLength = 15
        Me.TxtRecvAmt.MyText = Nothing
        Me.TxtRecvAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Name = "TxtRecvAmt"
        Me.TxtRecvAmt.SecurityCode = Nothing
        '
        'LblTotalRecords
        '
        Me.LblTotalRecords.AutoSize = True
        Me.LblTotalRecords.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecords.Location = New System.Drawing.Point(740, 262)
        Me.LblTotalRecords.Name = "LblTotalRecords"
        Me.LblTotalRecords.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalRecords.TabIndex = 20005
        Me.LblTotalRecords.Text = "Total Records: 0"
        Me.LblTotalRecords.Visible = False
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
        Me.TxtCGSTAmt.Location = New System.Drawing.Point(157, 212)
        Me.TxtCGSTAmt.MaxLength = 1000
        Me.TxtCGSTAmt.MyText = Nothing
        Me.TxtCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.Name = "TxtCGSTAmt"
        Me.TxtCGSTAmt.SecurityCode = Nothing
        Me.TxtCGSTAmt.Size = New System.Drawing.Size(81, 22)
        Me.TxtCGSTAmt.TabIndex = 46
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
        Me.TxtCGSTPer.Location = New System.Drawing.Point(111, 212)
        Me.TxtCGSTPer.MaxLength = 1000
        Me.TxtCGSTPer.MyText = Nothing
        Me.TxtCGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTPer.Name = "TxtCGSTPer"
        Me.TxtCGSTPer.SecurityCode = Nothing
        Me.TxtCGSTPer.Size = New System.Drawing.Size(46, 22)
        Me.TxtCGSTPer.TabIndex = 46
        Me.TxtCGSTPer.Tag = "Barcode"
        Me.TxtCGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblCGST
        '
        Me.LblCGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblCGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblCGST.Location = New System.Drawing.Point(110, 198)
        Me.LblCGST.Name = "LblCGST"
        Me.LblCGST.Size = New System.Drawing.Size(129, 38)
        Me.LblCGST.TabIndex = 15191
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
        Me.TxtTtlTaxAmt.Location = New System.Drawing.Point(502, 212)
        Me.TxtTtlTaxAmt.MaxLength = 1000
        Me.TxtTtlTaxAmt.MyText = Nothing
        Me.TxtTtlTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTtlTaxAmt.Name = "TxtTtlTaxAmt"
        Me.TxtTtlTaxAmt.SecurityCode = Nothing
        Me.TxtTtlTaxAmt.Size = New System.Drawing.Size(79, 22)
        Me.TxtTtlTaxAmt.TabIndex = 47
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
        Me.TxtTotalAmt.Location = New System.Drawing.Point(580, 212)
        Me.TxtTotalAmt.MaxLength = 1000
        Me.TxtTotalAmt.MyText = Nothing
        Me.TxtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.Name = "TxtTotalAmt"
        Me.TxtTotalAmt.SecurityCode = Nothing
        Me.TxtTotalAmt.Size = New System.Drawing.Size(103, 22)
        Me.TxtTotalAmt.TabIndex = 48
        Me.TxtTotalAmt.Tag = "Barcode"
        Me.TxtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTotalTaxAmt
        '
        Me.LblTotalTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblTotalTaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalTaxAmt.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblTotalTaxAmt.Location = New System.Drawing.Point(501, 198)
        Me.LblTotalTaxAmt.Name = "LblTotalTaxAmt"
        Me.LblTotalTaxAmt.Size = New System.Drawing.Size(183, 38)
        Me.LblTotalTaxAmt.TabIndex = 15193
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
        Me.TxtIGSTAmt.Location = New System.Drawing.Point(418, 212)
        Me.TxtIGSTAmt.MaxLength = 1000
        Me.TxtIGSTAmt.MyText = Nothing
        Me.TxtIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.Name = "TxtIGSTAmt"
        Me.TxtIGSTAmt.SecurityCode = Nothing
        Me.TxtIGSTAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtIGSTAmt.TabIndex = 46
        Me.TxtIGSTAmt.Tag = "Barcode"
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
        Me.TxtIGSTPer.Location = New System.Drawing.Point(369, 212)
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
        Me.LblIGST.Location = New System.Drawing.Point(368, 198)
        Me.LblIGST.Name = "LblIGST"
        Me.LblIGST.Size = New System.Drawing.Size(134, 38)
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
        'LblSGST
        '
        Me.LblSGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblSGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblSGST.Location = New System.Drawing.Point(237, 198)
        Me.LblSGST.Name = "LblSGST"
        Me.LblSGST.Size = New System.Drawing.Size(132, 38)
        Me.LblSGST.TabIndex = 15200
        Me.LblSGST.Text = "SGST/UGST"
        Me.LblSGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.TxtUOM.Location = New System.Drawing.Point(791, 102)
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
        Me.TxtHSNCode.Location = New System.Drawing.Point(791, 85)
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
        'LblIGSTAmt
        '
        Me.LblIGSTAmt.AutoSize = True
        Me.LblIGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGSTAmt.Location = New System.Drawing.Point(544, 492)
        Me.LblIGSTAmt.Name = "LblIGSTAmt"
        Me.LblIGSTAmt.Size = New System.Drawing.Size(72, 12)
        Me.LblIGSTAmt.TabIndex = 15199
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
        Me.TxtTotalIGSTAmt.Location = New System.Drawing.Point(542, 507)
        Me.TxtTotalIGSTAmt.MaxLength = 1000
        Me.TxtTotalIGSTAmt.MyText = Nothing
        Me.TxtTotalIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalIGSTAmt.Name = "TxtTotalIGSTAmt"
        Me.TxtTotalIGSTAmt.SecurityCode = Nothing
        Me.TxtTotalIGSTAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtTotalIGSTAmt.TabIndex = 15198
        Me.TxtTotalIGSTAmt.Tag = "Barcode"
        '
        'LblCGSTAmt
        '
        Me.LblCGSTAmt.AutoSize = True
        Me.LblCGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCGSTAmt.Location = New System.Drawing.Point(396, 492)
        Me.LblCGSTAmt.Name = "LblCGSTAmt"
        Me.LblCGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblCGSTAmt.TabIndex = 15197
        Me.LblCGSTAmt.Text = "CGST Amt(+)"
        '
        'TxtTotalCGSTAmt
        '
        Me.TxtTotalCGSTAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalCGSTAmt.Enabled = False
        Me.TxtTotalCGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalCGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCGSTAmt.Location = New System.Drawing.Point(393, 507)
        Me.TxtTotalCGSTAmt.MaxLength = 1000
        Me.TxtTotalCGSTAmt.MyText = Nothing
        Me.TxtTotalCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalCGSTAmt.Name = "TxtTotalCGSTAmt"
        Me.TxtTotalCGSTAmt.SecurityCode = Nothing
        Me.TxtTotalCGSTAmt.Size = New System.Drawing.Size(75, 22)
        Me.TxtTotalCGSTAmt.TabIndex = 15196
        Me.TxtTotalCGSTAmt.Tag = "Barcode"
        '
        'LblSGSTAmt
        '
        Me.LblSGSTAmt.AutoSize = True
        Me.LblSGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGSTAmt.Location = New System.Drawing.Point(469, 492)
        Me.LblSGSTAmt.Name = "LblSGSTAmt"
        Me.LblSGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblSGSTAmt.TabIndex = 15195
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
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
        'CmbProductType
        '
        Me.CmbProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProductType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbProductType.FormattingEnabled = True
        Me.CmbProductType.Location = New System.Drawing.Point(840, 12)
        Me.CmbProductType.Name = "CmbProductType"
        Me.CmbProductType.Size = New System.Drawing.Size(106, 21)
        Me.CmbProductType.TabIndex = 9
        Me.CmbProductType.Tag = "BillType"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(760, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 12)
        Me.Label18.TabIndex = 15201
        Me.Label18.Text = "Product Type:"
        '
        'ChkBxGenGSTR
        '
        Me.ChkBxGenGSTR.AutoSize = True
        Me.ChkBxGenGSTR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxGenGSTR.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxGenGSTR.Location = New System.Drawing.Point(840, 40)
        Me.ChkBxGenGSTR.Name = "ChkBxGenGSTR"
        Me.ChkBxGenGSTR.Size = New System.Drawing.Size(93, 17)
        Me.ChkBxGenGSTR.TabIndex = 15202
        Me.ChkBxGenGSTR.Text = "GEN. GSTR"
        Me.ChkBxGenGSTR.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.ChkBxGenGSTR, "Generate GSTR Bill")
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
