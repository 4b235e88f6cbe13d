Partial Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form
#Region "VC DESIGNER CODE FOR PUR_DC"
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents PnlHdr As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtPurRate As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMRP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmbBarcode As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSupplierName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtSuppCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTaxPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtTradeDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

#End Region

End Class
