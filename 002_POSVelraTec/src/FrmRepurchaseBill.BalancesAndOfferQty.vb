' Implements the repurchase billing form's free-offer quantity, per-row tax rates, wallet and
' voucher balances, bill-type-dependent payment options, commission display, discount limits and
' coupon value recalculation. Each lookup runs a query through MyWs.RetrData into a local DataSet,
' then copies the result into GridData cells, form controls or class-level fields such as
' MaxDiscount, VValue and MBillAmt. GetOfferQty needs PProdId, Offer_UID_, BillQty and the
' multi-offer flags set before it runs. LoadMemTax needs TxtPartyStateCode and SoldByStateCode
' already filled. Balance checks and discount lookups report problems through message boxes and a
' Boolean result.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Columns Indexes of Tax-related Values in the Billing GridData
    Public Const ClmNo_CGST As Integer = 41
    ''' <summary>
    ''' LoadMemTax fills these columns along with the literal columns 27 (tax type) and 28 (first
    ''' rate), so moving any of them means changing that method as well.
    ''' </summary>
    Public Const ClmNo_IGST As Integer = 43

    ''' <summary>
    ''' Works out the free quantity for the sub-product on row Rw under offer Offer_UID_ and writes
    ''' it to that row's Qty cell. It reads the offer's slab rows (ParentProdQty, SubProdQty,
    ''' TotalQty) and picks one slab, then scales it either by the multi-offer multiplier or by how
    ''' many full parent sets BillQty covers. Any error is shown in a message box and the row is
    ''' left unchanged.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)
        Dim RemBal As Double
        Dim OfferDs As DataSet
        Dim i As Int16
        Dim OfferDt As New DataTable
        OfferDs = New DataSet
        Dim SQ As String
        i = 0

        Dim SlabMRP As String = Trim(GridData.Cell(Rw, ClmNo_BatchNo).Text)
        Dim ProdId As String = Trim(GridData.Cell(Rw, ClmNo_ProdId).Text)
        Dim TotParentProdQTY, TotSubProdQty, TotalTotQty, Y As Double
        Dim J As Int16
        Dim ex As Exception

        ' Only active ('Y') offer rows whose active status matches the child product registration
        ' are returned, and single quotes in product ids are doubled before being placed in the
        ' query.
        SQ = "Select d.ParentProdQty,SubProdQty,TotalQty From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & Replace(PProdId, "'", "''") & "' and SubprodId='" & Replace(Trim(ProdId), "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        Try
            If OfferDs.Tables.Contains("Qty") Then
                OfferDs.Tables("Qty").Clear()
            End If
            MyWs.RetrData(OfferDs, "Qty", SQ, DsnName, UserName, Passw)
            i = OfferDs.Tables("Qty").Rows.Count
            ' When there are several slabs, the slab index becomes the number of grid rows with
            ' the same product, batch and offer UID. This count includes row Rw if its offer UID
            ' cell already holds Offer_UID_.
            If Val(i) > 1 Then
                i = 0
                For J = 1 To GridData.Rows
                    If Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(ProdId) And Trim(GridData.Cell(J, ClmNo_BatchNo).Text) = Trim(SlabMRP) And Val(GridData.Cell(J, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        i = i + 1
                    End If
                Next
            Else
                ' With exactly one slab, i goes from 1 to 0. With no slab rows it becomes -1, and
                ' the Rows(i) read below then raises and ends in the Catch message.
                i = i - 1
            End If
            ' Wraps the index back into the slab table. For example, with 2 slabs and 2 matching rows, i
            ' becomes 0 and the first slab is reused.
            If i >= OfferDs.Tables("Qty").Rows.Count Then
                i = i Mod OfferDs.Tables("Qty").Rows.Count
            End If
            TotParentProdQTY = OfferDs.Tables("Qty").Rows(i).Item("ParentProdQty")
            TotSubProdQty = OfferDs.Tables("Qty").Rows(i).Item("SubProdQty")
            TotalTotQty = OfferDs.Tables("Qty").Rows(i).Item("TotalQty")

            ' For multi-offer products the bill quantity is ignored: the free quantity is
            ' SubProdQty times MultiOffrFreeQtyTm when Call_MultiOffrFreeQtyTm is set, otherwise
            ' one slab's SubProdQty.
            If Is_MultiOfferProd = True Then
                If Call_MultiOffrFreeQtyTm = True Then
                    Y = (MultiOffrFreeQtyTm * TotSubProdQty)
                    TotalTotQty = MultiOffrFreeQtyTm * TotalTotQty
                Else
                    Y = (1 * TotSubProdQty)
                    TotalTotQty = (1 * TotalTotQty)
                End If
            Else
                ' Only whole parent sets earn free goods. For example, BillQty 7 with
                ' ParentProdQty 3 gives 2.33, which floors to 2, so a SubProdQty of 1 yields Y =
                ' 2.
                RemBal = BillQty / TotParentProdQTY
                RemBal = Floor(RemBal)
                Y = (RemBal * TotSubProdQty)
                TotalTotQty = (RemBal * TotalTotQty)
            End If
            GridData.Cell(Rw, FrmRepurchaseBill.ClmNo_Qty).Text = Y
        Catch ex1 As Exception
            ex = ex1
            MsgBox(ex.Message & " getoffrqty")
        End Try
    End Sub

    'Update Tax-related Values in the Billing GridData
    Private Function LoadMemTax(ByVal Rw As Integer, ByVal IsTaxApplied As String) As Boolean
        Dim TaxDs As New DataSet
        Dim PercFigure1, PercFigure2 As Double

        Dim SQ As String
        Dim partyStateCode, soldByStCode As Integer
        Dim saleTaxType As String = "E"
        ' When tax isn't applied, or the seller's invoice type is S, the row gets type E and zero
        ' rates without querying, and the function still returns True.
        If IsTaxApplied = "N" Or Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
            GridData.Cell(Rw, 27).Text = saleTaxType
            GridData.Cell(Rw, 28).Text = 0
            GridData.Cell(Rw, ClmNo_CGST).Text = 0
            GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Return True
        End If
        SQ = "Select a.ProdCode,a.VatTax,a.CSTTax,a.STax From M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim(GridData.Cell(Rw, ClmNo_ProdId).Text), "'", "''") & "'"
        MyWs.RetrData(TaxDs, "M_TaxMaster", SQ, DsnName, UserName, Passw)
        If TaxDs.Tables("M_TaxMaster").Rows.Count > 0 Then
            partyStateCode = Val(TxtPartyStateCode.Text)
            soldByStCode = SoldByStateCode
            ' A party state code that is blank or 0 is treated as the seller's own state, so the
            ' sale falls into the intra-state branch.
            If Val(partyStateCode) = Val(0) Then partyStateCode = Val(soldByStCode)
            ' Same state gives type CS, with STax in column 28 and CSTTax in the CGST column. A
            ' different state gives type I, with VATTax in the IGST column. For example, party 27
            ' with seller 27 gives CS, while party 29 with seller 27 gives I.
            If Val(partyStateCode) = Val(soldByStCode) Then
                PercFigure1 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("STax"))
                PercFigure2 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("CSTTax"))
                saleTaxType = "CS"
            Else
                PercFigure1 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("VATTax"))
                PercFigure2 = 0
                saleTaxType = "I"
            End If
            If Trim(UCase(saleTaxType)) = Trim(UCase("CS")) Then
                GridData.Cell(Rw, 28).Text = Val(PercFigure1)
                GridData.Cell(Rw, ClmNo_CGST).Text = Val(PercFigure2)
                GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Else
                GridData.Cell(Rw, ClmNo_IGST).Text = Val(PercFigure1)
                GridData.Cell(Rw, 28).Text = 0
                GridData.Cell(Rw, ClmNo_CGST).Text = 0
            End If
            GridData.Cell(Rw, 27).Text = saleTaxType
            Return True
        Else
            ' With no tax row for the product, the row's tax cells are left as they were and False
            ' tells the caller to stop.
            MsgBox("Tax Not Registered.", MsgBoxStyle.Information, "Billing")
            Return False
        End If
    End Function

    Private Sub TxtWalletAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtWalletAmt.LostFocus
        ' Val turns blank or non-numeric text into 0, so any such entry or a negative amount
        ' unticks the wallet option.
        If Val(TxtWalletAmt.Text) <= 0 Then ChkBxWallet.Checked = False
    End Sub

    ''' <summary>
    ''' Sums Amount in M_CouponSalesDetail for the FormNo and the given AType. With a nonzero
    ''' OnlyCheckBalance_EnterUsingAmt it only checks that the amount doesn't exceed the balance,
    ''' for example 500 against 300 fails with a message and False. With zero it shows the balance
    ''' in the type's text box instead. When no rows match, the balance stays 0.
    ''' </summary>
    Private Function Get_WalletBalance(ByVal FormNo_ As String, Optional ByVal AType_ As String = "W", Optional ByVal OnlyCheckBalance_EnterUsingAmt As Double = 0) As Boolean 'AType="W"-Wallet Balance and "V" for Voucher balance and "P" for FP Voucher Balance
        Dim WalletBal As Double = 0
        Dim WalletBalDs As New DataSet
        Dim Query As String
        Dim Status As Boolean = False

        If AType_ = "W" Then
            Query = "Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail Where AType='" & AType_ & "' AND FormNo='" & Replace(Trim(FormNo_), "'", "''") & "' Group By FormNo"
            If WalletBalDs.Tables.Contains("GetWalletBal") Then WalletBalDs.Tables("GetWalletBal").Clear()
            MyWs.RetrData(WalletBalDs, "GetWalletBal", Query, DsnName, UserName, Passw)
            If WalletBalDs.Tables("GetWalletBal").Rows.Count > 0 Then
                WalletBal = WalletBalDs.Tables("GetWalletBal").Rows(0).Item("AvailBal")
            End If
            If Not (Val(OnlyCheckBalance_EnterUsingAmt) = 0) Then
                If Val(OnlyCheckBalance_EnterUsingAmt) > Val(WalletBal) Then
                    MsgBox("Insufficient Wallet Balance.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Please Check!!!")
                Else
                    Status = True
                End If
            Else
                ' Unlike the voucher branches, the wallet branch shows the balance and returns
                ' True only when the balance is positive.
                If Val(WalletBal) > 0 Then
                    TxtWAvailBal.Text = Val(WalletBal)
                    If Val(TxtWAvailBal.Text) < 0 Then TxtWAvailBal.Text = 0
                    Status = True
                End If
            End If

        ElseIf AType_ = "V" Then
            Query = "Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail Where AType='" & AType_ & "' AND FormNo='" & Replace(Trim(FormNo_), "'", "''") & "' Group By FormNo"
            If WalletBalDs.Tables.Contains("GetWalletBal") Then WalletBalDs.Tables("GetWalletBal").Clear()
            MyWs.RetrData(WalletBalDs, "GetWalletBal", Query, DsnName, UserName, Passw)
            If WalletBalDs.Tables("GetWalletBal").Rows.Count > 0 Then
                WalletBal = WalletBalDs.Tables("GetWalletBal").Rows(0).Item("AvailBal")
            End If
            If Not (Val(OnlyCheckBalance_EnterUsingAmt) = 0) Then
                If Val(OnlyCheckBalance_EnterUsingAmt) > Val(WalletBal) Then
                    MsgBox("Insufficient Voucher Balance.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Please Check!!!")
                Else
                    Status = True
                End If
            Else
                TxtVAvailBal.Text = Val(WalletBal)
                ' A negative voucher total is displayed as 0, but the function still returns True.
                If Val(TxtVAvailBal.Text) < 0 Then TxtVAvailBal.Text = 0
                Status = True
            End If

        ElseIf AType_ = "P" Then
            Query = "Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail Where AType='" & AType_ & "' AND FormNo='" & Replace(Trim(FormNo_), "'", "''") & "' Group By FormNo"
            If WalletBalDs.Tables.Contains("GetWalletBal") Then WalletBalDs.Tables("GetWalletBal").Clear()
            MyWs.RetrData(WalletBalDs, "GetWalletBal", Query, DsnName, UserName, Passw)
            If WalletBalDs.Tables("GetWalletBal").Rows.Count > 0 Then
                WalletBal = WalletBalDs.Tables("GetWalletBal").Rows(0).Item("AvailBal")
            End If
            If Not (Val(OnlyCheckBalance_EnterUsingAmt) = 0) Then
                If Val(OnlyCheckBalance_EnterUsingAmt) > Val(WalletBal) Then
                    MsgBox("Insufficient FP Voucher Balance.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Please Check!!!")
                Else
                    Status = True
                End If
            Else
                TxtFPVoucherAvailBal.Text = Val(WalletBal)
                If Val(TxtFPVoucherAvailBal.Text) < 0 Then TxtFPVoucherAvailBal.Text = 0
                Status = True
            End If
        Else
            ' Any AType other than W, V or P only shows this message and returns False.
            MsgBox("Entered Invalid Type.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Invalid!!!")
        End If

        Return Status
    End Function


    Private Sub CmbBillType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBillType.LostFocus
        ' The form is reset before the controls are re-enabled, so every change of bill type
        ' starts from a cleared bill and an empty password.
        Reset_Form(True, True, True)
        Dim Type As Boolean = True

        ' Bill types K and P disable the password, EPP and cash options, and any other value
        ' enables them.
        If Trim(UCase(CmbBillType.SelectedValue)) = "K" Or Trim(UCase(CmbBillType.SelectedValue)) = "P" Then
            Type = False
        End If
        TxtPassword.Text = ""
        TxtPassword.Enabled = Type
        ChkBxUseEPP.Enabled = Type
        ChkBxUseCash.Enabled = Type
        If Type = False Then
            ChkBxUseEPP.Checked = False
        End If
        If Trim(UCase(CmbBillType.SelectedValue)) = "P" Then
            CmbProductType.Enabled = False
            CmbProductType.SelectedValue = "E"
            ChkBxUseFPVoucher.Checked = False
            ChkBxUseFPVoucher.Enabled = False
        Else
            ' For K the product type combo keeps whatever enabled state it already had, while P
            ' forces it to E and locks it.
            If Trim(UCase(CmbBillType.SelectedValue)) = "K" Then
                ChkBxUseFPVoucher.Checked = False
                ChkBxUseFPVoucher.Enabled = False
            Else
                ChkBxUseFPVoucher.Enabled = True
                CmbProductType.Enabled = True
            End If
        End If
    End Sub

    Private Sub TxtAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged
        ' The commission label is recalculated on every keystroke, using type V on the current
        ' amount.
        Me.LblCommssnRecvdAmt.Text = Calc_RecvdCommssnOnSale(Val(TxtAmount.Text), "V")
    End Sub

    Private Sub Show_CommssnOnSale()
        ' The label and its amount are shown or hidden together from the single
        ' Commssn_RecvdOnSale setting.
        Me.LblCommssnRecvd.Visible = Commssn_RecvdOnSale
        Me.LblCommssnRecvdAmt.Visible = Commssn_RecvdOnSale
    End Sub

    Private Sub LblCommssnRecvdAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCommssnRecvdAmt.MouseHover
        ' The tooltip is cleared first so that an old commission text doesn't stay when the amount
        ' is 0 or less.
        Me.ToolTip1.SetToolTip(Me.LblCommssnRecvdAmt, "")
        If Val(TxtAmount.Text) > 0 Then
            Me.ToolTip1.SetToolTip(Me.LblCommssnRecvdAmt, Val(Commssn_RecvdOnSalePer) & "% Commission Received on Amount: " & Val(TxtAmount.Text) & "/-")
        End If
    End Sub

    Private Sub ChkBxSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxSMS.CheckedChanged
        If ChkBxSMS.Checked = True Then
            ' Blue marks SMS as on and dark red marks it as off, so the box's colour follows its
            ' state.
            ChkBxSMS.ForeColor = Color.RoyalBlue
        Else
            ChkBxSMS.ForeColor = Color.Firebrick
        End If
    End Sub

    ''' <summary>
    ''' Loads the discount limits for a package, filtering on PackageId = Val(DiscountProdId) with
    ''' ProdId '0', so a non-numeric id looks up package 0. The MaxDiscount, VValue and MBillAmt
    ''' fields and their labels are always refreshed, and are set to 0 when no row is found. The
    ''' result reports whether a row was found.
    ''' </summary>
    Private Function GetDiscountAmt(ByVal DiscountProdId As String) As Boolean
        Dim DiscountDs As New DataSet
        Dim StrQuery As String = ""
        StrQuery = "Select MaxDiscount,VValue,MinAmt From M_MaxDiscount Where ProdId='0' And PackageId=" & Val(DiscountProdId) & ""
        MyWs.RetrData(DiscountDs, "M_MaxDiscount", StrQuery, DsnName, UserName, Passw)
        If DiscountDs.Tables("M_MaxDiscount").Rows.Count > 0 Then
            MaxDiscount = DiscountDs.Tables("M_MaxDiscount").Rows(0).Item("MaxDiscount")
            VValue = DiscountDs.Tables("M_MaxDiscount").Rows(0).Item("VValue")
            MBillAmt = DiscountDs.Tables("M_MaxDiscount").Rows(0).Item("MinAmt")
            GetDiscountAmt = True
        Else
            VValue = 0
            MBillAmt = 0
            MaxDiscount = 0
            GetDiscountAmt = False
        End If

        lblVValue.Text = VValue
        lblBillAmt.Text = MBillAmt
        LblMaxDiscount.Text = MaxDiscount

    End Function


    Private Sub TxtNoOfCoupons_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.TextChanged
        ' The voucher value is recalculated with False on each keystroke, and again with True once
        ' the field is left.
        Calculate_VoucherValue(False)
    End Sub

    Private Sub TxtNoOfCoupons_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.Leave
        Calculate_VoucherValue(True)
    End Sub

End Class
