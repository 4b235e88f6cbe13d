' Builds the form's designer controls on construction and releases the designer component
' container on disposal, while holding the search help text, table and field names, and offer,
' stock and deletion flags as form-level state.
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer

    Private SearchBillNo_Help As String = "Choose Gen.GSTR/Non-GSTR and select Year and Enter Serial No of Bill and Press Enter to Search Record"
    Private Sv_TblNm As String = "TrnEditBillData"
    Private Sv_TempTblNm As String = ""
    Private Sv_DisFld As String = "BillNo"
    Private Sv_ValFld As String = "SBillNo"
    Private IsFlexibleOffer As Boolean = False
    Private IsChildStockAvailable As Boolean = True
    Dim CanCalc_Disc_For_NextChildProd_ As Boolean = False
    Private Is_ProductDeleting As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit Dispose call, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base form disposal runs in both cases.
        MyBase.Dispose(disposing)
    End Sub
End Class
