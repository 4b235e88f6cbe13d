' Defines the minimum-invoice message prefix and the bill-type code for the repurchase bill.
Imports System.Data.SqlClient
Imports Interop.BisplSobmSCard

Partial Public Class FrmRepurchaseBill

#Region "Constants"

    Private Const MinBillAmtMsg As String = "Invoice Amount Must be at least Rs. "
    Private Const Lc_PVBill_Type = "P"

#End Region

End Class
