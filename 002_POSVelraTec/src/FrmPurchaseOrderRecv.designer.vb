<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtSuppCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTRecords As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents LnkLblInvWs As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents LblBckAll As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents LblIGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtIGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblCGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtCGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblSGSTAmt As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtShortQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtSuppStateCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbInvoiceType As System.Windows.Forms.ComboBox
    Friend WithEvents LblInvoiceType As System.Windows.Forms.Label
    Friend WithEvents CmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ChkAllParty As System.Windows.Forms.CheckBox
    Friend WithEvents LblBkAllParty As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDedc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtExpiredAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtDemageAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtShortAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblImgMsg As System.Windows.Forms.Label
    Friend WithEvents PnlImg As System.Windows.Forms.Panel
    Friend WithEvents TmrMsg As System.Windows.Forms.Timer
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents TxtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTotalBV As System.Windows.Forms.Label
    Friend WithEvents TxtTotalBV As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CmbTransport As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCourier As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLRNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents DTPLRDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblVerticalLine As System.Windows.Forms.Label
    Friend WithEvents LblNetPayable As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
