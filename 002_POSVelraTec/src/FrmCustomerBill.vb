' Declares the controls and form-level state of a customer billing window, built on a DotNetBar
' Office2007Form. It has entry boxes for party, product, batch, quantity, rates and discounts, a
' FlexCell grid for bill lines, and summary boxes for totals, GST amounts, round-off and net
' payable. A print panel offers a POS or A4 layout. The integer constants fix which grid column
' holds each line value, so code that reads or writes GridData cells by index depends on them
' matching the grid's column layout.
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, which lets event handlers attach to it with Handles
    ''' clauses instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents PnlHdr As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Bill lines live in this grid, and the ClmNo_ constants below name its columns, for example
    ''' quantity in column 13 and batch number in column 6.
    ''' </summary>
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtPurRate As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMRP As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Barcode, batch number and the code/name boxes are separate inputs for picking a product line
    ''' before BtnAdd.
    ''' </summary>
    Friend WithEvents CmbBarcode As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtProdCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblPrdDltLine As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtTradeDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' The summary boxes from TxtAmount to TxtNetPayable are separate controls, so each shows its
    ''' own value and none is bound to another by these declarations.
    ''' </summary>
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscLessAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblNetPayable As System.Windows.Forms.Label
    Friend WithEvents PnlAmtSmmryBrdr As System.Windows.Forms.Panel
    Friend WithEvents TxtBillNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCustCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbCard As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents LblCommssnRecvdAmt As System.Windows.Forms.Label
    Friend WithEvents LblCommssnRecvd As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents ChkBxBillOnDp As System.Windows.Forms.CheckBox
    Friend WithEvents PnlPrint As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' Choice of bill layout, POS or A4, shown in the print panel next to BtnPrint.
    ''' </summary>
    Friend WithEvents RbPOSBill As System.Windows.Forms.RadioButton
    Friend WithEvents RbA4Bill As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Amount received from the customer, shown beside LblRetToCust.
    ''' </summary>
    Friend WithEvents TxtRecvAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents LblRetToCust As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents BisplTextBox1 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' State selection; StateCode_ below is an Integer kept alongside it.
    ''' </summary>
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents LblTotalRecords As System.Windows.Forms.Label
    Friend WithEvents ChkBxSMS As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GST controls come in two sets: per-line boxes (TxtCGSTPer/TxtCGSTAmt, TxtIGSTPer/TxtIGSTAmt,
    ''' TxtTaxPer/TxtTaxAmt, TxtTtlTaxAmt) and bill totals (TxtTotalCGSTAmt, TxtTotalIGSTAmt,
    ''' TxtTotalTaxAmt).
    ''' </summary>
    Friend WithEvents LblIGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalIGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblCGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalCGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblSGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtCGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtCGSTPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblCGST As System.Windows.Forms.Label
    Friend WithEvents TxtTtlTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblTotalTaxAmt As System.Windows.Forms.Label
    Friend WithEvents TxtIGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtIGSTPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblIGST As System.Windows.Forms.Label
    Friend WithEvents TxtTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTaxPer As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblSGST As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtCommssnOn As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtHSNCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtUOM As NewTexBoxControl.BISPLTextBox
    ''' <summary>
    ''' Tax type choice; the String field TaxType_ is declared separately and is not tied to this
    ''' combo by these declarations.
    ''' </summary>
    Friend WithEvents CmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ChkBxGenGSTR As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level declares Private instance fields, so every opened form gets its own
    ''' copies. Integer fields start at 0 and String fields at Nothing until assigned.
    ''' </summary>
    Dim i, Flag, TotalGrd_Rws As Integer
    Dim Frm_TaxDtlHght As Integer
    Dim StateCode_ As Integer
    Dim LstVwWid, LstVwMinWid, LstVwHt As Integer
    Dim GRNo_ As Integer
    Dim CashDis_Status As String
    Dim TaxType_ As String
    Dim InvoiceType_ As String
    Dim MaxSBillNo_ As Integer
    ''' <summary>
    ''' Payment-related strings that stay Nothing until code assigns them, so a caller must not
    ''' assume an empty string.
    ''' </summary>
    Dim PaymentDetail_Str As String
    Dim PayMode_Str As String
    Dim PayMode_Prefix As String
    Dim Used_PayModePrefix As String
    ''' <summary>
    ''' Private copy of the offer column number, equal to ClmNo_OfferUID (31). Both must be changed
    ''' together, or code using one would address a different column than code using the other.
    ''' </summary>
    Private Const OfferClmNo_ As Integer = 31
    ''' <summary>
    ''' Offer and kit state for the current line. These values match the grid columns 31, 33 and 34
    ''' named below.
    ''' </summary>
    Dim Offer_UID_ As Integer
    Dim OfferProdId As String
    Dim IsKit_ As String
    Dim ProdType_ As String

    ''' <summary>
    ''' Public constants, so other code can address grid columns as FrmCustomerBill.ClmNo_Qty
    ''' without an instance. Only the listed columns are named; the numbers between them, such as
    ''' 2–5 and 7–12, have no constant here.
    ''' </summary>
    Public Const ClmNo_ProdId As Integer = 1
    Public Const ClmNo_BatchNo As Integer = 6
    Public Const ClmNo_Qty As Integer = 13
    Public Const ClmNo_OfferUID As Integer = 31
    Public Const ClmNo_IsKit As Integer = 33
    Public Const ClmNo_ProdTye As Integer = 34
    ''' <summary>
    ''' Columns 35 to 41 run contiguously in this order: HSN code, UOM, CGST rate, CGST amount, IGST
    ''' rate, IGST amount, total tax. For example, a line's CGST rate sits in column 37 and its CGST
    ''' amount in column 38, one column to the right.
    ''' </summary>
    Public Const ClmNo_HSNCode As Integer = 35
    Public Const ClmNo_UOM As Integer = 36
    Public Const ClmNo_CGST As Integer = 37
    Public Const ClmNo_CGSTAmt As Integer = 38
    Public Const ClmNo_IGST As Integer = 39
    Public Const ClmNo_IGSTAmt As Integer = 40
    ''' <summary>
    ''' The total tax amount is the last named column. A column added after it needs a number above
    ''' 41 so it does not clash with an existing index.
    ''' </summary>
    Public Const ClmNo_TotalTaxAmt As Integer = 41

End Class
