Imports System.Data.SqlClient

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Sets up the 45 bill columns of GridData (header row plus one blank line). The numbers match
    ''' the ClmNo_ constants; a width of 0 keeps a column's value out of view.
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;MRP;DP;Rate;Batch No;Barcode;B.V.;C.V.;P.V.;R.P.;FPoint;Qty;Total B.V.;Total C.V.;Total P.V.;Total R.P.;Total FPoint;" & _
                                 "VDisc.;Total VDisc.;Disc(%);Disc Amt;Commssn(%);Commssn Amt;Net Amount;Taxable Amt;Tax Type;SGST(%);SGST Amt;Total Amount;DP1;Offer UID;Offer Row;" & _
                                 "IsKit;Prod Type;IsCommssnAsTDisc;CommssnOn;IsVoucherProd;HSN Code;UOM;CGST(%);CGST Amt;IGST(%);IGST Amt;Total Tax Amt"
        Dim Wdth_Name As String = "70;180;60;60;60;80;90;50;0;50;0;0;50;60;0;60;0;0;0;0;55;60;0;0;80;0;40;50;60;90;0;0;0;0;0;0;0;0;70;40;50;60;50;60;70"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

    Private Sub ReSet_Paymode()
        ' Every box is ticked first so that clearing it below always raises its CheckedChanged.
        ChkBxBank.Checked = True
        ChkBxChq.Checked = True
        ChkBxDD.Checked = True
        ChkBxDrCrCard.Checked = True
        ChkBxVoucher.Checked = True
        ChkBxWallet.Checked = True
        ChkBxCredit.Checked = True

        ChkBxBank.Checked = False
        ChkBxChq.Checked = False
        ChkBxDD.Checked = False
        ChkBxDrCrCard.Checked = False
        ChkBxVoucher.Checked = False
        ChkBxWallet.Checked = False
        ChkBxCredit.Checked = False

        TxtNarration.Text = ""
        LblActvBankName.Text = ""
        DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblTotalPay.Text = 0
        LnkLblPayMode.Text = LnkLblPayMode.Tag
        PnlPayMode.Visible = False
        IsCall_CheckCardPrcss_ = False
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line and its batch list. The barcode and product
    ''' name boxes keep what was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtDP1, TxtQty, TxtAmt, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtBV, TxtCV, TxtPV, TxtRP, TxtFPoint, TxtVDiscount, _
                                      TxtCommssn, TxtCommssnAmt, TxtTaxExcldDP, TxtTaxType, TxtTaxPer, TxtTaxAmt, TxtCGSTPer, TxtCGSTAmt, TxtIGSTPer, TxtIGSTAmt, TxtTtlTaxAmt, TxtTotalAmt, _
                                      TxtCmmssnAsTDisc, TxtCommssnOn, TxtHSNCode, TxtUOM}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
        Obj_Cls.Combo_None(CmbBatchNo, Me)
    End Sub

    Private Function Check_MinStock() As Boolean
        ' If the stock check throws, True is returned and the sale is not blocked.
        Check_MinStock = True
        Try
            Check_MinStock = ItHas_Sufficient_Minimum_StockValue(SoldBy, Val(TxtTotalAmount.Text))
        Catch ex As Exception
        End Try
    End Function

    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim ChkExtraTbl As New DataSet
        ' "0" when the group and product pair has no row.
        Dim RtnVal As String = 0
        Dim SelectCmd As String
        SelectCmd = "Select ExtraDiscount From M_ExtraDiscount Where GroupId='" & Val(TxtPartyGroupId.Text) & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(ChkExtraTbl, "M_ExtraDiscount", SelectCmd, DsnName, UserName, Passw)
        If ChkExtraTbl.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            RtnVal = ChkExtraTbl.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        End If
        Return RtnVal
    End Function

    ''' <summary>
    ''' EPP balance of the form number: the sum of its M_CouponSalesDetail rows of type "E", shown in
    ''' TxtEPPAvailBal. True only for a balance above 0, as for the wallet.
    ''' </summary>
    Private Function Get_EPPBalance(ByVal FormNo_ As String) As Boolean
        Dim Cmd As New SqlCommand("Select IsNull(Sum(Amount),0) From M_CouponSalesDetail Where AType='E' AND FormNo=@FormNo", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", Trim(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        Dim EPPBal As Double = Val(Cmd.ExecuteScalar() & "")
        TxtEPPAvailBal.Text = IIf(EPPBal < 0, 0, EPPBal)
        Return EPPBal > 0
    End Function

    ''' <summary>
    ''' Cash-back balance of the form number: what its bills earned less what they used
    ''' (TrnBillMain.CashBackEarned - CashBackUsed), shown in TxtCBAvailBal. True only for a balance
    ''' above 0.
    ''' </summary>
    Private Function Get_CashBackBalance(ByVal FormNo_ As String) As Boolean
        Dim Cmd As New SqlCommand("Select IsNull(Sum(CashBackEarned),0)-IsNull(Sum(CashBackUsed),0) From TrnBillMain Where FormNo=@FormNo", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", Trim(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        Dim CBBal As Double = Val(Cmd.ExecuteScalar() & "")
        TxtCBAvailBal.Text = IIf(CBBal < 0, 0, CBBal)
        Return CBBal > 0
    End Function

    ''' <summary>
    ''' False when the distributor's joining package (M_MemberMaster.KitId) has no coupon discount
    ''' row in M_MaxDiscount. Otherwise loads the package's voucher value, minimum bill and maximum
    ''' discount, and sets IsUsed_TotalCouponDisc once the coupon discount of his bills reaches
    ''' that maximum.
    ''' </summary>
    Private Function CheckDiscount(ByVal FormNo_ As Integer) As Boolean
        Dim Ds As New DataSet
        Dim Cmd As New SqlCommand("Select d.MaxDiscount,d.VValue,d.MinAmt,(Select IsNull(Sum(CouponDiscAmt),0) From TrnBillMain Where FormNo=@FormNo) as UsedDisc " & _
                                  "From M_MemberMaster m INNER JOIN M_MaxDiscount d ON d.PackageId=m.KitId Where m.FormNo=@FormNo And d.ProdId='0' And d.ActiveStatus='Y'", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", CStr(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        Dim DAdp As New SqlDataAdapter(Cmd)
        DAdp.Fill(Ds, Tbl_MaxDiscount)
        If Ds.Tables(Tbl_MaxDiscount).Rows.Count = 0 Then Return False
        MaxDiscount = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("MaxDiscount"))
        VValue = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("VValue"))
        MBillAmt = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("MinAmt"))
        lblVValue.Text = VValue
        lblBillAmt.Text = MBillAmt
        LblMaxDiscount.Text = MaxDiscount
        IsUsed_TotalCouponDisc = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("UsedDisc")) >= MaxDiscount
        Return True
    End Function

    ''' <summary>
    ''' Coupon amount = number of coupons x the package's voucher value. When Check_MaxDiscount is
    ''' True (leaving the box) an amount above the maximum discount is refused and the coupons are
    ''' set back to 0.
    ''' </summary>
    Private Sub Calculate_VoucherValue(ByVal Check_MaxDiscount As Boolean)
        TxtCouponAmt.Text = Val(TxtNoOfCoupons.Text) * Val(lblVValue.Text)
        If Check_MaxDiscount = True And Val(TxtCouponAmt.Text) > Val(LblMaxDiscount.Text) Then
            MsgBox("Coupon Discount can not exceed " & Val(LblMaxDiscount.Text) & " Rs.", MsgBoxStyle.Exclamation, "Max. Discount!!!")
            TxtNoOfCoupons.Text = 0
            TxtNoOfCoupons.SelectAll()
            TxtNoOfCoupons.Focus()
        End If
    End Sub

End Class
