' Totals the product grid of a repurchase bill into the form's summary boxes and validates the
' bill before saving. Display_InvoiceAmount sums fixed grid columns and derives the round-off,
' cash discount and net payable. Its text assignments fire the TxtCashDiscAmt and TxtNetPayable
' TextChanged handlers, which recompute the discount percentage, the net payable label and the
' received amount. Check_IsValidateForSave calls Display_InvoiceAmount first so its checks read
' fresh totals, then shows a message and returns False at the first rule that fails. Grid columns
' are addressed by index, some through the constants and the rest by literal numbers, so all of
' them must match the grid layout.
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Const ClmNo_Qty As Integer = 13
    Public Const ClmNo_IsVoucherProd As Integer = 38
    Public Const ClmNo_CGSTAmt As Integer = 42
    Public Const ClmNo_IGSTAmt As Integer = 44

    ''' <summary>
    ''' Tax is the discount-less amount times the tax percentage, rounded to two places, and the
    ''' total adds it back; e.g. 200 at 18 gives 36 tax and 236 total.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        Me.TxtTaxAmt.Text = Math.Round(Val(Me.TxtDiscLessAmt.Text) * Val(Me.TxtTaxPer.Text) / 100, 2)
        Me.TxtTotalAmt.Text = Math.Round(Val(Me.TxtTaxAmt.Text) + Val(Me.TxtDiscLessAmt.Text), 2)
    End Sub

    Public Sub Display_InvoiceAmount()
        Dim TotalQty_, TotalAmt_, TradeDisc, CashAmt, CashDiscAmt As Double
        Dim TotalCV_, TotalPV_, TotalRP_, TotalCommPO_, TotalCPoint_, RetToCust_ As Double
        Dim TotalVDisc_, TotalDisc_, TotalTax_, TotalAmount_, IGSTAmt_, CGSTAmt_ As Double
        Dim TotalVProdAmt_ As Double

        TotalQty_ = 0 : TotalAmt_ = 0 : TotalAmount_ = 0 : CGSTAmt_ = 0 : IGSTAmt_ = 0
        TradeDisc = 0 : CashDiscAmt = 0 : TotalDisc_ = 0 : TotalTax_ = 0 : TotalVProdAmt_ = 0
        TotalPV_ = 0 : TotalRP_ = 0 : TotalCommPO_ = 0 : TotalCPoint_ = 0 : TotalCV_ = 0 : Me.TotalBV_ = 0
        TotalVDisc_ = 0
        ' Starts at row 1, so row 0 is never summed; each later row's cells are added into the
        ' running totals.
        For ii As Integer = 1 To (GridData.Rows - 1)
            TotalQty_ = TotalQty_ + GridData.Cell(ii, ClmNo_Qty).DoubleValue

            Me.TotalBV_ = Me.TotalBV_ + GridData.Cell(ii, 14).DoubleValue
            TotalCV_ = TotalCV_ + GridData.Cell(ii, 15).DoubleValue
            TotalPV_ = TotalPV_ + GridData.Cell(ii, 16).DoubleValue
            TotalRP_ = TotalRP_ + GridData.Cell(ii, 17).DoubleValue
            TotalCPoint_ = TotalCPoint_ + GridData.Cell(ii, 18).DoubleValue
            TotalVDisc_ = TotalVDisc_ + GridData.Cell(ii, 20).DoubleValue

            TradeDisc = TradeDisc + GridData.Cell(ii, 22).DoubleValue
            TotalCommPO_ = TotalCommPO_ + GridData.Cell(ii, 24).DoubleValue
            TotalAmt_ = TotalAmt_ + GridData.Cell(ii, 26).DoubleValue

            TotalTax_ += GridData.Cell(ii, 29).DoubleValue
            TotalAmount_ += GridData.Cell(ii, 30).DoubleValue
            ' The flag is trimmed and upper-cased, so "y" or " Y " also count; such rows add their
            ' column-30 amount both to the grand total and to the voucher-product total.
            If (Trim(UCase(GridData.Cell(ii, ClmNo_IsVoucherProd).Text)) = "Y") Then
                TotalVProdAmt_ = TotalVProdAmt_ + GridData.Cell(ii, 30).DoubleValue
            End If
            CGSTAmt_ += GridData.Cell(ii, ClmNo_CGSTAmt).DoubleValue
            IGSTAmt_ += GridData.Cell(ii, ClmNo_IGSTAmt).DoubleValue
        Next

        ' The remaining wallet balance is refreshed only when the entered wallet amount fits
        ' within the available balance; otherwise the old value stays.
        If (ChkBxWallet.Checked = True) Then
            If (Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text)) Then
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            End If
        End If

        ' Coupon, EPP and CB amounts are subtracted in full and the F.P. voucher amount at half,
        ' then a negative result is clamped to zero; e.g. 1000 BV with coupon 100, CB 50 and
        ' voucher 200 gives 1000 - 250 = 750.
        Me.TxtTotalBV.Text = Val(Me.TotalBV_) - (Val(TxtCouponAmt.Text) + Val(TxtEPPAmt.Text) + Val(Me.TxtCBAmt.Text) + Val(Val(Me.TxtFPVoucherAmt.Text) / 2))
        If Val(Me.TxtTotalBV.Text) < 0 Then Me.TxtTotalBV.Text = 0
        Me.TxtTotalCV.Text = Val(TotalCV_)
        Me.TxtTotalPV.Text = Val(TotalPV_)
        Me.TxtTotalRP.Text = Val(TotalRP_)
        Me.TxtTotalCommssn.Text = Val(TotalCommPO_)
        Me.TxtTotalFPoint.Text = Val(TotalCPoint_)
        Me.TxtTotalVDiscount.Text = Val(TotalVDisc_)
        Me.TxtTotalQty.Text = Val(TotalQty_)

        Me.TxtAmount.Text = Val(TotalAmt_)
        Me.TxtTradeDisc.Text = Val(TradeDisc)
        Me.TxtTotalCGSTAmt.Text = Val(CGSTAmt_)
        Me.TxtTotalIGSTAmt.Text = Val(IGSTAmt_)

        Me.TxtTotalTaxAmt.Text = Val(TotalTax_)
        ' The total is shown rounded to whole units and the round-off is that whole minus the
        ' two-place value; e.g. 1234.56 gives 1235 and 0.44, while 1234.40 gives 1234 and -0.4.
        Me.TxtTotalAmount.Text = Math.Round(Val(TotalAmount_), 0)
        Me.TxtRndOff.Text = Math.Round(Math.Round(Val(TotalAmount_), 0) - (Math.Round(Val(TotalAmount_), 2)), 2)

        ' Cash amount must be set before the discount box, because writing TxtCashDiscAmt fires
        ' its TextChanged handler, which divides by TxtCashAmt to back out the percentage.
        Me.TxtCashAmt.Text = Val(Me.TxtTotalAmount.Text) - Val(Me.LblTotalPay.Text)
        CashAmt = Val(Me.TxtCashAmt.Text)
        ' The discount is the cash amount times the percentage, rounded to a whole number; net
        ' payable is then written again from the total less that discount.
        Me.TxtCashDiscAmt.Text = Math.Round(Val(CashAmt) * Val(Me.TxtCashDiscPer.Text) / 100, 0)
        Me.TxtNetPayable.Text = Val(Me.TxtTotalAmount.Text) - Val(Me.TxtCashDiscAmt.Text)
        Me.TxtTotalVProdAmt.Text = Val(TotalVProdAmt_)
    End Sub

    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.TextChanged
        CashDis_Status = "Start..."

        ' An empty or non-numeric entry is normalised to 0; the assignment re-enters this handler
        ' only when the text actually changes.
        If (Val(Me.TxtCashDiscAmt.Text) = 0) Then
            Me.TxtCashDiscAmt.Text = 0
            Me.TxtCashDiscAmt.SelectAll()
        End If

        ' A discount above the total is rejected and reset to 0; otherwise the percentage is
        ' recomputed against the cash amount, not the total, e.g. 50 on a cash amount of 1000
        ' gives 5.
        If (Val(Me.TxtCashDiscAmt.Text) > Val(Me.TxtTotalAmount.Text)) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            Me.TxtCashDiscAmt.Text = 0
            Me.TxtCashDiscAmt.SelectAll()
            Me.TxtCashDiscAmt.Focus()
        Else
            Dim CashAmt As Double

            CashAmt = Val(Me.TxtCashAmt.Text)
            Me.TxtCashDiscPer.Text = Math.Round(Val(sender.text) * 100 / Val(CashAmt), 2)

            Me.TxtCashDiscPer.Text = Val(Me.TxtCashDiscPer.Text)
            Me.TxtNetPayable.Text = Val(Me.TxtTotalAmount.Text) - Val(Me.TxtCashDiscAmt.Text)
        End If

        CashDis_Status = ""
    End Sub

    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ' Shows the selected item's text as the combo's tooltip.
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub


    Private Sub TxtNetPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        ' The label mirrors net payable and shows "0.00" when that is zero or blank.
        Me.LblNetPayable.Text = Val(Me.TxtNetPayable.Text)
        If (Val(Me.LblNetPayable.Text) = 0) Then Me.LblNetPayable.Text = "0.00"
        Dim RetToCust As Double
        RetToCust = 0

        ' Received amount is filled with the net payable, so the return-to-customer difference
        ' computed next is zero on this path; a negative difference would be clamped to zero.
        Me.TxtRecvAmt.Text = Val(Me.TxtNetPayable.Text)
        RetToCust = Val(Me.TxtNetPayable.Text) - Val(Me.TxtRecvAmt.Text)
        If (Val(RetToCust) < 0) Then RetToCust = 0
        Me.LblRetToCust.Text = Val(RetToCust)
    End Sub

    Private Function Check_IsValidateForSave() As Boolean
        Dim Chk_BlankStr As String = Me.TxtPartyName.Name & ";" & Me.TxtPartyCode.Name

        'Note same no of field.and friendly message in array.
        Dim CmnBlank() As String
        Dim BlankMssg As String = "Enter Name;Enter ID No."
        Dim SplitArray_Message() As String

        ' Totals are recalculated first so the amount checks below see current grid values.
        Display_InvoiceAmount()

        CmnBlank = Chk_BlankStr.Split(CChar(";"))
        SplitArray_Message = BlankMssg.Split(CChar(";"))

        ' Only controls placed directly on PnlBorder are checked; a blank party name sends focus
        ' to the party code box rather than the name box.
        For Each ctrl As Control In Me.PnlBorder.Controls
            For i = 0 To UBound(CmnBlank)
                If (ctrl.Text = "") And (ctrl.Name = CmnBlank(i)) Then
                    MsgBox("Please " & SplitArray_Message(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    If (LCase(ctrl.Name) = "txtpartyname") Then
                        Me.TxtPartyCode.Focus()
                    Else
                        ctrl.Focus()
                    End If
                    Return False
                End If
            Next
        Next

        ' The ElseIf chain reports only the first failing amount rule. The EPP minimum applies
        ' only when the configured minimum is positive and the EPP box is checked.
        If (Val(Me.TxtRecvAmt.Text) < Val(Me.TxtNetPayable.Text)) Then
            MsgBox("Please Enter Receive Amount.", MsgBoxStyle.Exclamation, "Zero Receive Amt!!!")
            Return False
        ElseIf (Val(Me.TxtNetPayable.Text) <= 0) Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        ElseIf (Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP) > 0) And (Val(Me.TxtTotalAmount.Text) < Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP)) And (Me.ChkBxUseEPP.Checked = True) Then
            MsgBox(MinBillAmtMsg & Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP) & "/-.", MsgBoxStyle.Critical, "Min. Amount!!")
            Return False
        ElseIf (Me.CmbProductType.SelectedValue = "E") Then
            Dim MssgDet As String = ".", FPV_MinBillAmt As Double = 0

            Dim MinBillAmt_ForEWP As Double = ModuleFun.RepurchBill_MinBillAmt_ForVelraTecProduct
            If (Val(Me.TxtFPVoucherAmt.Text) > 0) Then
                If (Val(Me.TxtFPVoucherAvailBal.Text) >= 1000) Then
                    FPV_MinBillAmt = Val(Me.TxtFPVoucherAmt.Text) + 1000
                    MinBillAmt_ForEWP = Val(FPV_MinBillAmt)
                    MssgDet = " Using F.P.Voucher."
                ElseIf (Val(Me.TxtFPVoucherAvailBal.Text) >= 600) Then
                    FPV_MinBillAmt = Val(Me.TxtFPVoucherAmt.Text) + 400
                    MinBillAmt_ForEWP = Val(FPV_MinBillAmt)
                    MssgDet = " Using F.P.Voucher."
                ElseIf (Val(Me.TxtFPVoucherAvailBal.Text) = 300) Then
                    FPV_MinBillAmt = Val(Me.TxtFPVoucherAmt.Text) + 200
                    If (Val(FPV_MinBillAmt) > Val(MinBillAmt_ForEWP)) Then
                        MinBillAmt_ForEWP = Val(FPV_MinBillAmt)
                        MssgDet = " Using F.P.Voucher."
                    End If
                Else
                    FPV_MinBillAmt = Val(Me.TxtFPVoucherAvailBal.Text) + 300
                    MinBillAmt_ForEWP = Val(FPV_MinBillAmt)
                    MssgDet = " Using F.P.Voucher."
                End If
            End If

            ' The type "E" minimum is not enforced on bill type "P", which is checked against the
            ' PV wallet further down instead.
            If (Not Trim(UCase(Me.CmbBillType.SelectedValue)) = "P") Then
                If (Val(MinBillAmt_ForEWP) > 0) And (Val(Me.TxtTotalAmount.Text) < Val(MinBillAmt_ForEWP)) Then
                    MsgBox(MinBillAmtMsg & Val(MinBillAmt_ForEWP) & "/- For  " & Trim(Me.CmbProductType.Text) & " Product Billing" & MssgDet, MsgBoxStyle.Critical, "Min. Amount!!")
                    Return False
                End If
            End If
        End If

        ' Check_MinStock runs only after every amount rule has passed.
        If (Check_MinStock() = False) Then Return False

        If (Trim(UCase(Me.CmbBillType.SelectedValue)) = "P") Then
            Dim NetPV_ As Double = 0, PartyPVWalletBal As Double = 0

            NetPV_ = Val(Me.TxtNetPayable.Text)
            ' The wallet balance is fetched only for a positive net payable, and the net payable
            ' must not exceed it.
            If (Val(NetPV_) > 0) Then PartyPVWalletBal = ModuleFun.Get_PartyPVWalletBalance(Trim(ModuleFun.SoldBy), "A")
            If (Val(NetPV_) > Val(PartyPVWalletBal)) Then
                MsgBox("Insufficient Party PV Wallet Balance." & vbNewLine & "Available Balance: " & Val(PartyPVWalletBal) & vbNewLine & "You Required: " & Val(NetPV_), MsgBoxStyle.Critical, "Zero Amount!!")
                Return False
            End If
        End If

        Return True
    End Function

End Class
