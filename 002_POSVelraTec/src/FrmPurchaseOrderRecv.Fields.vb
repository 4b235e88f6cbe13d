Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Table and fields the form's Tag gives the MDI search: the receipts this form saves into
    ''' M_InwardData, shown by InwardNo and keyed by GrNo.
    ''' </summary>
    Dim Sv_TblNm As String = "M_InwardData"
    Dim Sv_DisFld As String = "InwardNo"
    Dim Sv_ValFld As String = "GrNo"
    ''' <summary>
    ''' Row of GridData (the order list) whose lines are shown in GridDetail.
    ''' </summary>
    Dim GrRw As Integer
    Dim SupplierStateCode As Integer
    Dim IsCalled_Already As Boolean

End Class
