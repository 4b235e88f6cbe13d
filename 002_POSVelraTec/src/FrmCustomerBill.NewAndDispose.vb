Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer

#Region "Specific"
    Dim Sv_TblNm As String = "TrnBillData"
    Dim Sv_TempTblNm As String = ""

    Dim Sv_DisFld As String = "BillNo"
    Dim Sv_ValFld As String = "SBillNo"

    '' THIS VARIABLE HAS BEEN CREATED TO ALLOW ENTER IN SPARE ITEMS WHEN THE CUSTOMER MOBILE NO. IS SAME AS A MEMBER'S MOBILE NO.
    Dim Cust_MobNo_AlreadyExists_As_Mem As Boolean = False
    Dim IsCall_CheckCardPrcss_ As Boolean = False

    ' Variable to set to True when Flexible Offer is defined
    Dim IsFlexibleOffer As Boolean = False
    '' THIS VARIABLE WAS CREATED SO THAT THE SELECTED GIFT ITEM IS GIVEN ONLY IF THE PARENT HAS STOCK FOR IT, OTHERWISE NOT
    Dim IsChildStockAvailable As Boolean = True
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release the component list only on an explicit Dispose; when disposing is False this
        ' runs during finalization, where other managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
