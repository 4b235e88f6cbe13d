' Reacts to a payment-mode checkbox being toggled on the repurchase bill, passed in as Obj. It
' first keeps EPP, coupon discount, wallet and cash back from being combined. It then turns Obj's
' Tag into a short mode code that picks exactly one branch. That branch enables or disables the
' mode's input fields, and either zeroes them or checks a balance and moves focus. Last, it adds
' up every non-cash amount and puts the rest of the bill total into the cash field, so the cash
' figure stays current after any toggle.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Obj is read late-bound through its Name and Tag, so it must be a control that exposes both.
    ''' Name is matched against specific checkbox names to decide which exclusive mode was just
    ''' toggled, and Tag text selects the pay-mode branch.
    ''' </summary>
    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)
        Dim FlagSetEnabledMode As Boolean = False
        Dim PayModeCode As String = ""
        Dim AddTotPayMode As Double = 0

        ' The cash discount percentage is reset to 0 on every toggle of any pay mode.
        TxtCashDiscPer.Text = 0

        '=========Checking Used Combination of PayMode Start===========
        Dim tmpBool As Boolean = True
        Dim pmCount As Integer

        ' tmpBool is always True here, so this block always runs. Inside it tmpBool is reused to
        ' hold whether more than one exclusive mode was checked.
        If tmpBool Then
            ' pmCount is taken before any unchecking below, so it includes the box just toggled.
            ' For example, ticking Wallet while Coupon is already ticked gives pmCount = 2.
            pmCount = 0

            If ChkBxEPP.Checked Then pmCount = pmCount + 1
            If ChkBxCouponDisc.Checked Then pmCount = pmCount + 1
            If ChkBxWallet.Checked Then pmCount = pmCount + 1
            If ChkBxCashBack.Checked Then pmCount = pmCount + 1

            ' Ticking EPP always clears the other three exclusive modes, whatever pmCount is.
            If ChkBxEPP.Checked And Obj.name = ChkBxEPP.Name Then
                ChkBxCouponDisc.Checked = False
                ChkBxWallet.Checked = False
                ChkBxCashBack.Checked = False
            End If
            If ChkBxCouponDisc.Checked And Obj.name = ChkBxCouponDisc.Name Then
                ' For coupon, wallet and cash back, the other exclusive modes are cleared only
                ' when at least two were checked, i.e. pmCount > 1. With Wallet and Coupon ticked,
                ' pmCount is 2, so Coupon, EPP and Cash Back are unchecked and only Wallet stays.
                tmpBool = Val(pmCount) > 1
                If tmpBool Then
                    ChkBxEPP.Checked = False
                    ChkBxWallet.Checked = False
                    ChkBxCashBack.Checked = False
                End If
            End If
            If ChkBxWallet.Checked And Obj.name = ChkBxWallet.Name Then
                tmpBool = Val(pmCount) > 1
                If tmpBool Then
                    ChkBxEPP.Checked = False
                    ChkBxCouponDisc.Checked = False
                    ChkBxCashBack.Checked = False
                End If
            End If
            If ChkBxCashBack.Checked And Obj.name = ChkBxCashBack.Name Then
                tmpBool = Val(pmCount) > 1
                If tmpBool Then
                    ChkBxEPP.Checked = False
                    ChkBxCouponDisc.Checked = False
                    ChkBxWallet.Checked = False
                End If
            End If

        End If
        '=========Checking Used Combination of PayMode End=============

        If LCase(Obj.Tag) = "bank deposit" Then
            ' The Tag text is lower-cased before comparing, and both card tags share the code CD.
            ' A Tag matching none of these leaves PayModeCode empty, so no branch below runs and
            ' only the totals are recalculated.
            PayModeCode = "BD"
        ElseIf LCase(Obj.Tag) = "cheque" Then
            PayModeCode = "CQ"
        ElseIf LCase(Obj.Tag) = "dd" Then
            PayModeCode = "DD"
        ElseIf LCase(Obj.Tag) = "cr. card" Or LCase(Obj.Tag) = "dr. card" Then
            PayModeCode = "CD"
        ElseIf LCase(Obj.Tag) = "voucher" Then
            PayModeCode = "VR"
        ElseIf LCase(Obj.Tag) = "wallet" Then
            PayModeCode = "WL"
        ElseIf LCase(Obj.Tag) = "credit" Then
            PayModeCode = "CR"
        ElseIf LCase(Obj.Tag) = "discount coupon" Then
            PayModeCode = "DC"
        ElseIf LCase(Obj.Tag) = "epp" Then
            PayModeCode = "EP"
        ElseIf LCase(Obj.Tag) = "erp" Then
            PayModeCode = "ER"
        ElseIf LCase(Obj.Tag) = "cash back" Then
            PayModeCode = "CB"
        ElseIf LCase(Obj.Tag) = "fp voucher" Then
            PayModeCode = "PV"
        End If

        If Trim(UCase(PayModeCode)) = "BD" Then
            ' Each branch sets the Enabled state of its fields from its own checkbox. Ticking the
            ' box opens the fields, and unticking locks them and resets their values.
            FlagSetEnabledMode = ChkBxBank.Checked
            Me.TxtBankAmt.Enabled = FlagSetEnabledMode
            Me.CmbBank.Enabled = FlagSetEnabledMode
            Me.TxtAcNo.Enabled = FlagSetEnabledMode
            Me.TxtIFSCCode.Enabled = FlagSetEnabledMode

            If ChkBxBank.Checked Then
                TxtBankAmt.SelectAll()
                TxtBankAmt.Focus()
            Else
                ' Integer 0 is assigned to Text properties and converted implicitly, so cleared
                ' fields show "0", not blank.
                TxtBankAmt.Text = 0
                TxtAcNo.Text = 0
                TxtIFSCCode.Text = 0
            End If
        End If
        If Trim(UCase(PayModeCode)) = "CQ" Then
            FlagSetEnabledMode = ChkBxChq.Checked
            Me.TxtChqAmt.Enabled = FlagSetEnabledMode
            Me.TxtChqNo.Enabled = FlagSetEnabledMode
            Me.DTPChq.Enabled = FlagSetEnabledMode
            Me.CmbChqBank.Enabled = FlagSetEnabledMode

            If ChkBxChq.Checked Then
                TxtChqAmt.SelectAll()
                TxtChqAmt.Focus()
            Else
                TxtChqAmt.Text = 0
                TxtChqNo.Text = 0
                ' The cheque date is reset to the server date, formatted as text and then
                ' converted back into the picker's value.
                DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If
        If Trim(UCase(PayModeCode)) = "DD" Then
            FlagSetEnabledMode = ChkBxDD.Checked
            Me.TxtDDAmt.Enabled = FlagSetEnabledMode
            Me.TxtDDNo.Enabled = FlagSetEnabledMode
            Me.DTPDD.Enabled = FlagSetEnabledMode
            Me.CmbDDBank.Enabled = FlagSetEnabledMode

            If ChkBxDD.Checked Then
                TxtDDAmt.SelectAll()
                TxtDDAmt.Focus()
            Else
                TxtDDAmt.Text = 0
                TxtDDNo.Text = 0
                DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If
        If Trim(UCase(PayModeCode)) = "CD" Then
            FlagSetEnabledMode = ChkBxDrCrCard.Checked

            Me.TxtCrDrAmt.Enabled = FlagSetEnabledMode
            Me.TxtDrCrCardNo.Enabled = FlagSetEnabledMode
            Me.CmbCard.Enabled = FlagSetEnabledMode

            If ChkBxDrCrCard.Checked Then
                TxtCrDrAmt.SelectAll()
                TxtCrDrAmt.Focus()
            Else
                TxtCrDrAmt.Text = 0
                TxtDrCrCardNo.Text = 0
            End If
        End If
        If Trim(UCase(PayModeCode)) = "VR" Then
            FlagSetEnabledMode = ChkBxVoucher.Checked
            Me.TxtVoucherAmt.Enabled = FlagSetEnabledMode

            If ChkBxVoucher.Checked Then
                ' For voucher, wallet and FP voucher, the same balance lookup is called with the
                ' code "V", "W" or "P" and the form number. If it returns False, the box is
                ' unchecked and the amount and balance fields are zeroed. Otherwise focus moves to
                ' the amount field.
                If Get_WalletBalance(Val(TxtFormNo.Text), "V", 0) = False Then
                    ChkBxVoucher.Checked = False
                    TxtVoucherAmt.Text = 0
                    TxtVAvailBal.Text = 0
                    TxtVRemBal.Text = 0
                Else
                    TxtVoucherAmt.SelectAll()
                    TxtVoucherAmt.Focus()
                End If
            Else
                ChkBxVoucher.Checked = False
                TxtVoucherAmt.Text = 0
                TxtVAvailBal.Text = 0
                TxtVRemBal.Text = 0
            End If
        End If
        If Trim(UCase(PayModeCode)) = "WL" Then
            FlagSetEnabledMode = ChkBxWallet.Checked
            Me.TxtWalletAmt.Enabled = FlagSetEnabledMode

            If ChkBxWallet.Checked Then
                If Get_WalletBalance(Val(TxtFormNo.Text), "W", 0) = False Then
                    ChkBxWallet.Checked = False
                    TxtWalletAmt.Text = 0
                    TxtWAvailBal.Text = 0
                    TxtWRemBal.Text = 0
                Else
                    TxtWalletAmt.SelectAll()
                    TxtWalletAmt.Focus()
                End If
            Else
                ChkBxWallet.Checked = False
                TxtWalletAmt.Text = 0
                TxtWAvailBal.Text = 0
                TxtWRemBal.Text = 0
            End If
        End If
        If Trim(UCase(PayModeCode)) = "CR" Then
            FlagSetEnabledMode = ChkBxCredit.Checked
            Me.TxtCreditAmt.Enabled = FlagSetEnabledMode

            If ChkBxCredit.Checked Then
                TxtCreditAmt.SelectAll()
                TxtCreditAmt.Focus()
            Else
                TxtCreditAmt.Text = 0
            End If
        End If
        ' The ER branch is the one tied to the EPP checkbox. It checks the EPP balance before the
        ' amount field can be used.
        If Trim(UCase(PayModeCode)) = "ER" Then
            FlagSetEnabledMode = ChkBxEPP.Checked
            Me.TxtEPPAmt.Enabled = FlagSetEnabledMode

            If ChkBxEPP.Checked Then
                If Get_EPPBalance(Val(TxtFormNo.Text)) = False Then

                    ChkBxEPP.Checked = False
                    TxtEPPAmt.Text = 0
                    TxtEPPAvailBal.Text = 0
                    TxtEPPRemBal.Text = 0
                Else
                    TxtEPPAmt.SelectAll()
                    TxtEPPAmt.Focus()
                End If
            Else
                ChkBxEPP.Checked = False
                TxtEPPAmt.Text = 0
                TxtEPPAvailBal.Text = 0
                TxtEPPRemBal.Text = 0
            End If
        End If

        If Trim(UCase(PayModeCode)) = "CB" Then
            FlagSetEnabledMode = ChkBxCashBack.Checked
            Me.TxtCBAmt.Enabled = FlagSetEnabledMode

            If ChkBxCashBack.Checked Then
                ' Cash back follows the same pattern, using its own balance lookup. On a False
                ' result the box is unchecked and its fields are zeroed.
                If Get_CashBackBalance(Val(TxtFormNo.Text)) = False Then

                    ChkBxCashBack.Checked = False
                    TxtCBAmt.Text = 0
                    TxtCBAvailBal.Text = 0
                    TxtCBRemBal.Text = 0
                Else
                    TxtCBAmt.SelectAll()
                    TxtCBAmt.Focus()
                End If
            Else
                ChkBxCashBack.Checked = False
                TxtCBAmt.Text = 0
                TxtCBAvailBal.Text = 0
                TxtCBRemBal.Text = 0
            End If
        End If

        If Trim(UCase(PayModeCode)) = "DC" Then
            FlagSetEnabledMode = ChkBxCouponDisc.Checked
            Me.TxtNoOfCoupons.Enabled = FlagSetEnabledMode

            ' Coupon discount is validated only when the form number is positive. A zero or
            ' non-numeric form number falls to the Else branch, which hides the panel and resets
            ' the coupon fields.
            If ChkBxCouponDisc.Checked And Val(TxtFormNo.Text) > 0 Then
                ' A False result from CheckDiscount rejects the coupon with a message. The box is
                ' unchecked and the coupon count and amount are zeroed.
                If CheckDiscount(CInt(Val(TxtFormNo.Text))) = False Then
                    MsgBox("Distributor's Joining Package Not Allow For Coupon Discount.", MsgBoxStyle.Exclamation)
                    ChkBxCouponDisc.Checked = False
                    PnlProdVoucher.Visible = False
                    TxtNoOfCoupons.Enabled = False
                    ChkBxCouponDisc.Checked = False
                    TxtNoOfCoupons.Text = 0
                    TxtCouponAmt.Text = 0
                Else
                    PnlProdVoucher.Visible = True

                    ' Even after CheckDiscount passes, coupons stay blocked when
                    ' IsUsed_TotalCouponDisc is True. In that case the panel is hidden again and
                    ' the box is unchecked.
                    If IsUsed_TotalCouponDisc = True Then
                        TxtNoOfCoupons.Enabled = False
                        MsgBox("Total Discount has been used by Distributor.", MsgBoxStyle.Information, "Used!!!")
                        PnlProdVoucher.Visible = False
                        ChkBxCouponDisc.Checked = False
                    Else
                        TxtNoOfCoupons.Enabled = True
                        TxtNoOfCoupons.Focus()
                    End If
                End If
            Else
                PnlProdVoucher.Visible = False
                TxtNoOfCoupons.Enabled = False
                ChkBxCouponDisc.Checked = False
                TxtNoOfCoupons.Text = 0
                TxtCouponAmt.Text = 0
            End If

            ' Runs after every coupon outcome, so focus ends on the coupon count field even when
            ' that field was just disabled.
            TxtNoOfCoupons.SelectAll()
            TxtNoOfCoupons.Focus()
        End If

        If Trim(UCase(PayModeCode)) = "PV" Then
            FlagSetEnabledMode = ChkBxFPVoucher.Checked
            Me.TxtFPVoucherAmt.Enabled = FlagSetEnabledMode

            If ChkBxFPVoucher.Checked Then
                If Get_WalletBalance(Val(TxtFormNo.Text), "P", 0) = False Then
                    ChkBxFPVoucher.Checked = False
                    TxtFPVoucherAmt.Text = 0
                    TxtFPVoucherAvailBal.Text = 0
                    TxtFPVoucherRemBal.Text = 0
                Else
                    ' The amount stays editable only when the available FP voucher balance is
                    ' exactly 300. For any other balance the amount is locked to the full
                    ' available balance.
                    If Val(TxtFPVoucherAvailBal.Text) = 300 Then
                        TxtFPVoucherAmt.Enabled = True
                        TxtFPVoucherAmt.SelectAll()
                        TxtFPVoucherAmt.Focus()
                    Else
                        TxtFPVoucherAmt.Enabled = False
                        TxtFPVoucherAmt.Text = Val(TxtFPVoucherAvailBal.Text)

                        ' A locked FP voucher balance must be fully covered by the bill. For
                        ' example, with 500 available and a total of 400, the user is warned, the
                        ' box is unchecked and the amount is reset to 0.
                        If Val(TxtTotalAmount.Text) < Val(TxtFPVoucherAvailBal.Text) Then
                            MsgBox("Please Add More Product to Use Total F.P.Voucher Balance.", MsgBoxStyle.Exclamation, "Please Add!!!")
                            ChkBxFPVoucher.Checked = False
                            TxtFPVoucherAmt.Text = 0
                        End If
                    End If
                End If
            Else
                ChkBxFPVoucher.Checked = False
                TxtFPVoucherAmt.Text = 0
                TxtFPVoucherAvailBal.Text = 0
                TxtFPVoucherRemBal.Text = 0
            End If
        End If

        ' Every non-cash amount is summed, including coupon, EPP, cash back and FP voucher,
        ' whether or not its box is still ticked. This relies on the resets above having zeroed
        ' the unticked ones.
        AddTotPayMode = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCouponAmt.Text) + Val(TxtEPPAmt.Text) + Val(TxtCBAmt.Text) + Val(TxtFPVoucherAmt.Text)
        LblTotalPay.Text = Val(AddTotPayMode)
        ' Cash is the remainder of the total. For example, a total of 1000 with 300 by bank and
        ' 200 from wallet gives LblTotalPay = 500 and cash = 500. If the non-cash sum is larger
        ' than the total, cash becomes negative.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(AddTotPayMode)
    End Sub
End Class
