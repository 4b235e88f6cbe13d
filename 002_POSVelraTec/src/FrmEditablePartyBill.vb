' Declares the WithEvents controls of a partial Office2007Form, covering GST amount and percentage
' boxes, wallet-balance labels, a bill-search row with year combo, and a bill-to/ship-to address
' panel. It also declares private state fields and fixed grid column indexes. Only fields and
' constants live here, so other parts of the class do all the reading and writing of them. Because
' the class is partial, every field is visible to all its parts.
Imports System.Data.SqlClient
Imports System.Web
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls; assigning a
    ''' new instance to a field moves those handlers to it.
    ''' </summary>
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
    Friend WithEvents LblSearchBill As System.Windows.Forms.Label
    Friend WithEvents CmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSearchBillNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PnlAddress As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtShipToAdrs As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtBillToAdrs As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LnkLblHideAdrs As System.Windows.Forms.LinkLabel
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LnkLblAdrs As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Class-level Int32 fields start at 0 until some method assigns them, and keep their value
    ''' between calls.
    ''' </summary>
    Private i As Int32
    Private Flag As Int32
    Private TotalGrd_Rws As Int32
    Private Frm_TaxDtlHght As Int32
    Private StateCode_ As Int32
    Private GRNo_ As Integer
#Region "General Variables"
    ''' <summary>
    ''' String fields start as Nothing; VB's = operator treats Nothing as equal to "", but calling a
    ''' method on one throws NullReferenceException.
    ''' </summary>
    Private CashDis_Status As String
    Private TaxType_ As String
    Private InvoiceType_ As String
    Private BillOn_ As String
    Private MaxSBillNo_ As Integer
    Private PaymentDetail_Str As String
    Private PayMode_Str As String
    Private PayMode_Prefix As String
    Private Used_PayModePrefix As String
    ''' <summary>
    ''' Dim at class level makes these three Integers private fields, all 0 until set.
    ''' </summary>
    Dim LstVwWid, LstVwMinWid, LstVwHt As Integer
#End Region

    ''' <summary>
    ''' A Const without an access modifier inside a class is Private. It has the same value as
    ''' ClmNo_OfferUID, so changing one alone makes the two disagree.
    ''' </summary>
    Const OfferClmNo_ As Integer = 31
    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Dim Offer_UID_ As Integer
    ''' <summary>
    ''' A Double field defaulting to 0.0.
    ''' </summary>
    Dim PartyState_TaxPer_ As Double
    Dim OfferProdId As String

#Region "Column No"
    Dim IsKit_ As String
    Dim ProdType_ As String
    ''' <summary>
    ''' These Public Consts can be read as FrmEditablePartyBill.ClmNo_ProdId without an instance,
    ''' and their values are compiled into each caller, so changing a number means rebuilding every
    ''' project that uses it. The numbers skip values (1, 6, 13, 31, 33, 34, then 37 to 43), so only
    ''' the listed columns are named here.
    ''' </summary>
    Public Const ClmNo_ProdId As Integer = 1
    Public Const ClmNo_BatchNo As Integer = 6
    Public Const ClmNo_Qty As Integer = 13
    ''' <summary>
    ''' Equals OfferClmNo_ (31); keep both in step.
    ''' </summary>
    Public Const ClmNo_OfferUID As Integer = 31
    Public Const ClmNo_IsKit As Integer = 33
    Public Const ClmNo_ProdTye As Integer = 34
    Public Const ClmNo_HSNCode As Integer = 37
    Public Const ClmNo_UOM As Integer = 38
    ''' <summary>
    ''' CGST and CGSTAmt take adjacent indexes 39 and 40, as IGST and IGSTAmt take 41 and 42;
    ''' TotalTaxAmt follows at 43.
    ''' </summary>
    Public Const ClmNo_CGST As Integer = 39
    Public Const ClmNo_CGSTAmt As Integer = 40
    Public Const ClmNo_IGST As Integer = 41
    Public Const ClmNo_IGSTAmt As Integer = 42
    Public Const ClmNo_TotalTaxAmt As Integer = 43
#End Region

End Class
