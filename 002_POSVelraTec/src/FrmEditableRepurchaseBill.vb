' Declares the controls and form-level state of a Windows Forms window built on DevComponents'
' Office2007Form. The declarations sit in the designer-generated half of a partial class, so every
' other part of the same class can see these fields. Each control is a Friend WithEvents field.
' That lets handler methods bind to its events with Handles clauses and lets other code in the
' same assembly reach it. Below the controls come private counters, strings and Double totals,
' then integer constants naming column positions, and a message prefix. None of the Dim fields is
' given a value here, so numbers start at 0 and strings at Nothing until something assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is WithEvents, assigning a different object to it detaches every
    ''' Handles-bound handler from the old object and attaches it to the new one. The same holds for
    ''' each control field below.
    ''' </summary>
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Many of the text boxes are typed as NewTexBoxControl.DORDETIXTextBox from an external
    ''' control library. Changing one to a plain TextBox would break any code that uses members only
    ''' that type offers.
    ''' </summary>
    Friend WithEvents TxtRemarks As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents PnlHdr As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtPurRate As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDP As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMRP As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmbBarcode As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents TxtProdName As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents TxtProdCode As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents LblRefNo As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblPartyNm As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents TxtPartyCode As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblPrdDltLine As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscPer As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtTradeDisc As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtRndOff As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCashDiscAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtNetPayable As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscLessAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblNetPayable As System.Windows.Forms.Label
    Friend WithEvents TxtTaxAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents TxtTaxPer As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblSGST As System.Windows.Forms.Label
    Friend WithEvents TxtUOM As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents TxtHSNCode As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblIGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalIGSTAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblCGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalCGSTAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents LblSGSTAmt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalTaxAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents ChkBxUseCashBack As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCBRemBal As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtCBAvailBal As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtCBAmt As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents ChkBxCashBack As System.Windows.Forms.CheckBox
    Friend WithEvents CmbProductType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ChkBxGenGSTR As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSearchBillNo As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents CmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents LblSearchBill As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PnlAddress As System.Windows.Forms.Panel
    Friend WithEvents TxtShipToAdrs As NewTexBoxControl.DORDETIXTextBox
    ''' <summary>
    ''' LnkLblHideAdrs and LnkLblAdrs further down are LinkLabels. They raise LinkClicked when their
    ''' link text is pressed, so a Click handler alone would not respond to the link area in the
    ''' same way.
    ''' </summary>
    Friend WithEvents LnkLblHideAdrs As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtBillToAdrs As NewTexBoxControl.DORDETIXTextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents LnkLblAdrs As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Dim at class level declares Private fields, so i here is one counter shared by every method
    ''' of the form, not a local. If a loop in one method calls another method that also uses i, the
    ''' loop sees its value change underneath it.
    ''' </summary>
    Dim Flag As Integer, i As Integer, TotalGrd_Rws As Integer
    Dim Frm_TaxDtlHght As Integer, StateCode_ As Integer
    Dim LstVwWid As Integer, LstVwMinWid As Integer, LstVwHt As Integer, GRNo_ As Integer
    Dim MaxSBillNo_ As Integer, GroupId_PinPoint As Integer, Barcode_Counter As Integer
    ''' <summary>
    ''' These String fields start as Nothing, so calling an instance method such as Trim on one
    ''' before it is assigned throws a NullReferenceException.
    ''' </summary>
    Dim CashDis_Status As String, TaxType_ As String, InvoiceType_ As String
    Dim PaymentDetail_Str As String
    Dim PayMode_Str As String, PayMode_Prefix As String, Used_PayModePrefix As String
    Dim MemKitId_ As String, MemActiveStatus_ As String
    Dim IsDist_IsPinPoint As String, Dist_Passwd As String

    ''' <summary>
    ''' This private constant has the same value, 32, as the public ClmNo_OfferUID. If either is
    ''' changed, the other must change too or the two will no longer agree.
    ''' </summary>
    Const OfferClmNo_ As Integer = 32
    'To Get All The Column Clm Nos For All Controls.
    Public Const ClmNo_ProdId As Integer = 1, ClmNo_BatchNo As Integer = 6, ClmNo_Qty As Integer = 13
    ''' <summary>
    ''' The values jump from 32 to 34, so no constant in this class names 33.
    ''' </summary>
    Public Const ClmNo_OfferUID As Integer = 32, ClmNo_IsKit As Integer = 34
    ''' <summary>
    ''' From 34 through 45 the constants run consecutively, with each number named exactly once.
    ''' </summary>
    Public Const ClmNo_ProdTye As Integer = 35, ClmNo_IsCommssnAsTDisc As Integer = 36, ClmNo_CommssnOn As Integer = 37, ClmNo_IsVoucherProd As Integer = 38
    Public Const ClmNo_HSNCode As Integer = 39, ClmNo_UOM As Integer = 40, ClmNo_CGST As Integer = 41, ClmNo_CGSTAmt As Integer = 42
    Public Const ClmNo_IGST As Integer = 43, ClmNo_IGSTAmt As Integer = 44, ClmNo_TotalTaxAmt As Integer = 45

    '============== Flexible Combo Offer ==============
    Dim Offer_UID_ As Integer
    Dim OfferProdId As String
    Dim IsKit_ As String
    Dim ProdType_ As String
    Dim IsVocherProd_ As String
    '==================================================

    Dim VValue As Double, MaxDiscount As Double, MBillAmt As Double, VoucherMoney As Double, EazyMoney As Double
    Dim TotalBV_ As Double, Bv As Double

    ''' <summary>
    ''' The prefix ends with a space, so appending an amount with &amp; reads naturally. For
    ''' example, appending 500 yields "Invoice Amount Must be at least Rs. 500".
    ''' </summary>
    Const MinBillAmtMsg As String = "Invoice Amount Must be at least Rs. "

End Class
