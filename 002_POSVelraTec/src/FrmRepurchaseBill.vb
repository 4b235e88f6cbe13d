#Region "Imports Directives"
Imports System.Data.SqlClient
Imports Interop.BisplSobmSCard
Imports System.Web
Imports Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
#End Region

Partial Public Class FrmRepurchaseBill

#Region "Variables Of Form Level"

#Region "String"
    ''' <summary>
    ''' Like every String field in this class, it holds Nothing until some code assigns it.
    ''' </summary>
    Private CashDis_Status As String
    Private TaxType_ As String
    ''' <summary>
    ''' The one As clause makes all five of these fields String.
    ''' </summary>
    Private InvoiceType_, PaymentDetail_Str, PayMode_Str, PayMode_Prefix, Used_PayModePrefix As String
    ''' <summary>
    ''' Both names share the String type through the single As clause.
    ''' </summary>
    Private MemKitId_, MemActiveStatus_ As String
    Private IsDist_IsPinPoint As String
    Private Dist_Passwd As String
#End Region

#Region "Integer"
    ''' <summary>
    ''' All four are Integer through the single As clause, and they start at zero until assigned.
    ''' </summary>
    Private Flag, i, TotalGrd_Rws, Frm_TaxDtlHght As Integer
    ''' <summary>
    ''' All five are Integer and hold zero until assigned.
    ''' </summary>
    Private StateCode_, LstVwWid, LstVwMinWid, LstVwHt, GRNo_ As Integer
    ''' <summary>
    ''' The single As clause makes all three Integer, each zero until set.
    ''' </summary>
    Private MaxSBillNo_, GroupId_PinPoint, Barcode_Counter As Integer
#End Region

#Region "Boolean"
#End Region

#End Region

End Class
