' Declares the controls and form-level state of a billing form built on DotNetBar's
' Office2007Form, as one part of a partial class. The WithEvents fields cover party and reference
' entry, a product entry row (code, barcode, batch, quantity, rates, discounts, HSN, UOM and tax
' rates), a FlexCell grid and a block of totals running from amount through discounts and
' round-off to net payable, plus GST totals. Private fields hold per-form values such as tax type,
' invoice type and payment-mode strings. Public constants give grid column positions by name
' instead of by literal number.
Imports System.data.oledb
Imports BL_GlobalMaster
Imports DL_POS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control below is declared WithEvents, so event procedures in the class can bind to it
    ''' with a Handles clause. Assigning a new object to one of these fields at run time detaches
    ''' the handlers from the old control and attaches them to the new one.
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
    ''' GridData uses the FlexCell.Grid type, not the standard Windows Forms grid, so its cell and
    ''' column access follows that library's API.
    ''' </summary>
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtPurRate As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblDP As System.Windows.Forms.Label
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
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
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
    Friend WithEvents TxtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscLessAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtCmmssnAsTDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtCommssnOn As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TxtMobileNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents ChkBxSMS As System.Windows.Forms.CheckBox
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents LblWalletBal As System.Windows.Forms.Label
    Friend WithEvents LblPartyWBal As System.Windows.Forms.Label
    Friend WithEvents CmbCourier As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TxtRecvAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents LblRetToCust As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents BisplTextBox1 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents LblTotalRecords As System.Windows.Forms.Label
    ''' <summary>
    ''' CGST and IGST each get a rate box and an amount box. TxtTaxAmt and TxtTaxPer are declared
    ''' next to LblSGST but keep the generic Tax names rather than SGST names.
    ''' </summary>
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
    Friend WithEvents TxtUOM As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtHSNCode As NewTexBoxControl.BISPLTextBox
    ''' <summary>
    ''' The grand-total boxes follow, one after each amount label: IGST, CGST, and TxtTotalTaxAmt
    ''' next to LblSGSTAmt.
    ''' </summary>
    Friend WithEvents LblIGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalIGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblCGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalCGSTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblSGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbProductType As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ChkBxGenGSTR As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblPartyGSTIN As System.Windows.Forms.Label

#Region "Field Defination"
    ''' <summary>
    ''' Dim at class level makes these fields Private, and they keep their values for the life of
    ''' the form instance, so they carry state between event handlers. None is initialised here, so
    ''' Integer fields start at 0 and String fields start as Nothing until code assigns them.
    ''' </summary>
    Dim i As Integer
    Dim Flag As Integer
    Dim TotalGrd_Rws As Integer
    ''' <summary>
    ''' In a single Dim with one As clause, both names take that type, so Frm_TaxDtlHght and
    ''' StateCode_ are both Integer.
    ''' </summary>
    Dim Frm_TaxDtlHght, StateCode_ As Integer
    ''' <summary>
    ''' All three names share the trailing As Integer, so the list-view width, minimum width and
    ''' height are whole-number values.
    ''' </summary>
    Dim LstVwWid, LstVwMinWid, LstVwHt As Integer
    Dim GRNo_ As Integer
    Dim CashDis_Status As String
    ''' <summary>
    ''' TaxType_, InvoiceType_ and BillOn_ are all String through the shared As clause and stay
    ''' Nothing until assigned.
    ''' </summary>
    Dim TaxType_, InvoiceType_, BillOn_ As String
    Dim MaxSBillNo_ As Integer
    Dim PaymentDetail_Str As String
    Dim PayMode_Str As String
    Dim PayMode_Prefix As String
    Dim Used_PayModePrefix As String
#End Region

#Region " Offer"

    ''' <summary>
    ''' OfferClmNo_ is 31, the same value as the public ClmNo_OfferUID below, so both constants name
    ''' one column. Changing one without the other would make them point at different columns.
    ''' </summary>
    Private Const OfferClmNo_ As Integer = 31
    Dim Offer_UID_ As Integer
    ''' <summary>
    ''' This is the only Double field here, so a tax rate stored in it can keep a fractional part
    ''' such as 2.5 without rounding.
    ''' </summary>
    Dim PartyState_TaxPer_ As Double
    Dim OfferProdId As String
#End Region

    ''' <summary>
    ''' IsKit_ is a String, not a Boolean, so any test on it compares text values rather than True
    ''' or False.
    ''' </summary>
    Dim IsKit_ As String
    Dim ProdType_ As String

    ''' <summary>
    ''' Public Const values are fixed at compile time and readable from other classes through
    ''' FrmPartyBill. The numbers are not consecutive (1, 6, 13, 31, 33, 34, then 37 to 43), so the
    ''' columns in the gaps have no named constant in this class.
    ''' </summary>
    Public Const ClmNo_ProdId As Integer = 1
    Public Const ClmNo_BatchNo As Integer = 6
    Public Const ClmNo_Qty As Integer = 13
    Public Const ClmNo_OfferUID As Integer = 31
    Public Const ClmNo_IsKit As Integer = 33
    Public Const ClmNo_ProdTye As Integer = 34
    Public Const ClmNo_HSNCode As Integer = 37
    Public Const ClmNo_UOM As Integer = 38
    ''' <summary>
    ''' The tax columns take the consecutive numbers 39 to 43. Each rate column sits directly before
    ''' its amount column, and the total tax column comes last. Shifting one of them means
    ''' renumbering the ones after it.
    ''' </summary>
    Public Const ClmNo_CGST As Integer = 39
    Public Const ClmNo_CGSTAmt As Integer = 40
    Public Const ClmNo_IGST As Integer = 41
    Public Const ClmNo_IGSTAmt As Integer = 42
    Public Const ClmNo_TotalTaxAmt As Integer = 43

    ''Variables to Restrict Child Product Face 

End Class
