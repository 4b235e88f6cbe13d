' Holds form-level state for the repurchase bill as declarations only: fixed column-number
' constants, plus fields for the current offer, kit and product type, voucher and bill amounts,
' and BV totals.
Imports System.Data.SqlClient
Imports Interop.BisplSobmSCard
Imports System.Web
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.Office.Interop


Partial Public Class FrmRepurchaseBill

#Region "Variables Of Form Level"

#Region "Integer"


    ''' <summary>
    ''' Shares the value 32 with ClmNo_OfferUID, so changing one without the other makes them name
    ''' different columns.
    ''' </summary>
    Private Const OfferClmNo_ As Integer = 32

    Public Const ClmNo_ProdId = 1
    Public Const ClmNo_BatchNo = 6
    Public Const ClmNo_OfferUID = 32
    Public Const ClmNo_IsKit = 34
    Public Const ClmNo_ProdTye = 35
    Public Const ClmNo_IsCommssnAsTDisc = 36
    Public Const ClmNo_CommssnOn = 37
    Public Const ClmNo_HSNCode = 39
    Public Const ClmNo_UOM = 40
    Public Const ClmNo_TotalTaxAmt = 45

    Private Offer_UID_ As Integer

#End Region

#Region "String"
    Private OfferProdId, IsKit_, ProdType_ As String
#End Region

#Region "Boolean"

    Private IsVocherProd_ As String
#End Region

#Region "Double"
    Private VValue, MaxDiscount, MBillAmt, VoucherMoney, EazyMoney As Double
    Private TotalBV_, Bv As Double

#End Region

#End Region

End Class
