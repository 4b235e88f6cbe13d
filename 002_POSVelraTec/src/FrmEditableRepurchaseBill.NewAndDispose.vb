Partial Public Class FrmEditableRepurchaseBill
  Inherits DevComponents.DotNetBar.Office2007Form

  'Required by the Windows Form Designer

  Dim SearchBillNo_Help As String = "Choose Gen.GSTR/Non-GSTR and select Year and Enter Serial No of Bill and Press Enter to Search Record"

  Dim Sv_TblNm As String = "TrnEditBillData"
  Dim Sv_TempTblNm As String = ""
  Dim Sv_DisFld As String = "BillNo"
  Dim Sv_ValFld As String = "SBillNo"

  Dim IsCall_CheckCardPrcss_ As Boolean = False
  Dim IsPreferCustomer As Boolean = False
  Dim IsFlexibleOffer As Boolean = False
  ''' <summary>
  ''' Starts True, unlike the other state flags.
  ''' </summary>
  Dim IsChildStockAvailable As Boolean = True
  Dim CanCalc_Disc_For_NextChildProd_ As Boolean = False

  Dim IsUsed_TotalCouponDisc As Boolean = False

  Dim Is_ProductDeleting As Boolean = False

  Public Sub New()
    InitializeComponent()
  End Sub

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Designer components are released only on an explicit Dispose call, not from the finalizer
    ' path, and only if any were created.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    ' The base form is disposed in every case.
    MyBase.Dispose(disposing)
  End Sub

End Class
