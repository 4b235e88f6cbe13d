Partial Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtOrdQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblOrderStatus As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtRemQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtDemageQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtExpiredQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtRecvQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTaxPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblGSTPer As System.Windows.Forms.Label
    Friend WithEvents CmbTaxBase As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtTradeDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtFreightAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherCharges As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
End Class
