' Sets up and tears down the repurchase bill form, and gives each instance fixed starting values
' for its string settings and boolean flags.
Imports BLL
Imports BLL.FunctionClasses
Imports BLL.PropertyClasses
Imports DevComponents.DotNetBar

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer

#Region "Defined Variable"
    Dim Sv_TblNm As String = "TrnBillData"
    Dim Sv_TempTblNm As String = ""

    Dim Sv_DisFld As String = "BillNo"
    Dim Sv_ValFld As String = "SBillNo"
    Dim IsCall_CheckCardPrcss_ As Boolean = False
    Dim IsPreferCustomer As Boolean = False
    Dim IsFlexibleOffer As Boolean = False
    ''' <summary>
    ''' Unlike the other flags, this one starts True.
    ''' </summary>
    Dim IsChildStockAvailable As Boolean = True
    Dim CanCalc_Disc_For_NextChildProd_ As Boolean = False
    Dim IsUsed_TotalCouponDisc As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent builds the designer-defined controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when called from the finalizer (disposing False) or when the designer created no
        ' components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
