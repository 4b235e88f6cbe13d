' Partial form class that holds per-instance state fields and fixed grid column indexes, and whose
' constructor builds the designer-defined controls.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PaperKind

Partial Public Class FrmDiscountBill

    Dim Sv_TblNm As String = "TrnBillData"
    Dim Sv_TempTblNm As String = ""

    Dim Sv_DisFld As String = "BillNo"
    Dim Sv_ValFld As String = "SBillNo"

    Dim Flag As Integer
    Dim i As Integer

    Dim TotalGrd_Rws As Integer
    Dim Frm_TaxDtlHght As Integer
    Dim StateCode_ As Integer
    Dim LstVwWid As Integer
    Dim LstVwMinWid As Integer
    Dim LstVwHt As Integer

    Dim GRNo_ As Integer
    Dim MaxSBillNo_ As Integer
    Dim CashDis_Status As String
    Dim TaxType_ As String
    Dim InvoiceType_ As String

    Dim IsCall_CheckCardPrcss_ As Boolean = False
    Dim PaymentDetail_Str As String
    Dim PayMode_Str As String
    Dim PayMode_Prefix As String
    Dim Used_PayModePrefix As String

    Dim MemKitId_ As String
    Dim MemActiveStatus_ As String

    Dim IsPreferCustomer As Boolean = False

    'Product Offer
    Const OfferClmNo_ As Integer = 32
    ''' <summary>
    ''' Column index constants; OfferClmNo_ and ClmNo_OfferUID both equal 32, so moving that column
    ''' means updating both.
    ''' </summary>
    Const ClmNo_ProdId As Integer = 1
    Const ClmNo_BatchNo As Integer = 6
    Const ClmNo_Qty As Integer = 13
    '---------
    Const ClmNo_OfferUID As Integer = 32
    Const ClmNo_IsKit As Integer = 34
    Const ClmNo_ProdTye As Integer = 35
    Dim Offer_UID_ As Integer
    Dim IsFlexibleOffer As Boolean = False
    Dim OfferProdId As String
    Dim IsKit_ As String
    Dim ProdType_ As String
    ''' <summary>
    ''' Unlike the other Boolean flags here, which start False, this one starts True.
    ''' </summary>
    Dim IsChildStockAvailable As Boolean = True

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
