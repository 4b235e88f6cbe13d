' Switches one payment mode on or off on the repurchase bill and re-balances the cash amount. The
' caller passes the control that changed, and its Tag picks the mode. First the EPP,
' coupon-discount, wallet and cash-back boxes are kept from combining. Then the Tag is mapped to a
' short code that enables that mode's inputs and focuses its amount, or zeroes them when
' unchecked. Last, every non-cash amount is summed into the total-paid label, and cash is set to
' the bill total minus that sum.
#Region "Imports"

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop

#End Region

Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Pay Type Selection"
    '_____________________________________________________________________________________
    ' PURPOSE: This Function is used to Select the Payment type from the Form 
    '______________________________________________________________________________________

    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)
        Dim BoolEnaDis As Boolean = False, PMtype As String = ""
        Dim RoundingAmt As Double = 0
        ' The cash discount percentage is reset to zero on each call, whichever mode changed.
        Me.TxtCashDiscPer.Text = 0

        If True Then
            ' Counts how many of the four mutually restricted boxes are ticked before any are
            ' cleared, so the checks below see the state as it was on entry.
            Dim EPP_CD_CWall_count As Integer = 0
            If ChkBxEPP.Checked Then EPP_CD_CWall_count = EPP_CD_CWall_count + 1
            If ChkBxCouponDisc.Checked Then EPP_CD_CWall_count = EPP_CD_CWall_count + 1
            If ChkBxWallet.Checked Then EPP_CD_CWall_count = EPP_CD_CWall_count + 1
            If ChkBxCashBack.Checked Then EPP_CD_CWall_count = EPP_CD_CWall_count + 1

            ' Ticking EPP clears the other three outright, with no count check.
            If ChkBxEPP.Checked = True And Obj.name = ChkBxEPP.Name Then
                ChkBxCouponDisc.Checked = False : ChkBxWallet.Checked = False : ChkBxCashBack.Checked = False
            End If
            ' Coupon, wallet and cash back clear the others only if more than one was ticked.
            ' Example: wallet and cash back are on and coupon is ticked, so the count is 3 and
            ' EPP, wallet and cash back are cleared.
            If ChkBxCouponDisc.Checked = True And Obj.name = ChkBxCouponDisc.Name Then
                If Val(EPP_CD_CWall_count) > 1 Then
                    ChkBxEPP.Checked = False : ChkBxWallet.Checked = False : ChkBxCashBack.Checked = False
                End If
            End If
            If ChkBxWallet.Checked = True And Obj.name = ChkBxWallet.Name Then
                If Val(EPP_CD_CWall_count) > 1 Then
                    ChkBxEPP.Checked = False : ChkBxCouponDisc.Checked = False : ChkBxCashBack.Checked = False
                End If
            End If
            If ChkBxCashBack.Checked = True And Obj.name = ChkBxCashBack.Name Then
                If Val(EPP_CD_CWall_count) > 1 Then
                    ChkBxEPP.Checked = False : ChkBxCouponDisc.Checked = False : ChkBxWallet.Checked = False
                End If
            End If

        End If

        ' Tag is read late-bound and lowercased, so its case does not matter. Both card tags map
        ' to the single code CD. A Tag not listed leaves PMtype empty, no Case below matches, and
        ' only the totals are recomputed.
        If LCase(Obj.Tag) = "bank deposit" Then
            PMtype = "BD"
        ElseIf LCase(Obj.Tag) = "cheque" Then
            PMtype = "CQ"
        ElseIf LCase(Obj.Tag) = "dd" Then
            PMtype = "DD"
        ElseIf LCase(Obj.Tag) = "cr. card" Or LCase(Obj.Tag) = "dr. card" Then
            PMtype = "CD"
        ElseIf LCase(Obj.Tag) = "voucher" Then
            PMtype = "VR"
        ElseIf LCase(Obj.Tag) = "wallet" Then
            PMtype = "WL"
        ElseIf LCase(Obj.Tag) = "credit" Then
            PMtype = "CR"
        ElseIf LCase(Obj.Tag) = "discount coupon" Then
            PMtype = "DC"
        ElseIf LCase(Obj.Tag) = "epp" Then
            PMtype = "EP"
        ElseIf LCase(Obj.Tag) = "erp" Then
            PMtype = "ER"
        ElseIf LCase(Obj.Tag) = "cash back" Then
            PMtype = "CB"
        End If

        Select Case Trim(UCase(PMtype))
            Case "BD"
                BoolEnaDis = ChkBxBank.Checked
                TxtBankAmt.Enabled = BoolEnaDis
                CmbBank.Enabled = BoolEnaDis
                TxtAcNo.Enabled = BoolEnaDis
                TxtIFSCCode.Enabled = BoolEnaDis
                ' When ticked, the amount box is selected and focused for entry. When unticked,
                ' amount, account and IFSC are reset to 0 so the total below drops this mode.
                If ChkBxBank.Checked = True Then
                    TxtBankAmt.SelectAll()
                    TxtBankAmt.Focus()
                Else
                    TxtBankAmt.Text = 0
                    TxtAcNo.Text = 0
                    TxtIFSCCode.Text = 0
                End If
            Case "CQ"
                BoolEnaDis = ChkBxChq.Checked
                TxtChqAmt.Enabled = BoolEnaDis
                TxtChqNo.Enabled = BoolEnaDis
                DTPChq.Enabled = BoolEnaDis
                CmbChqBank.Enabled = BoolEnaDis
                If ChkBxChq.Checked = True Then
                    TxtChqAmt.SelectAll()
                    TxtChqAmt.Focus()
                Else
                    TxtChqAmt.Text = 0
                    TxtChqNo.Text = 0
                    ' Formatting ServerDate to a day-month-year string and parsing it back drops
                    ' the time part, so the cheque date resets to the server's date.
                    DTPChq.Value = CDate(Format(ServerDate, "dd-MMM-yyyy"))
                End If
            Case "DD"
                BoolEnaDis = ChkBxDD.Checked
                TxtDDAmt.Enabled = BoolEnaDis
                TxtDDNo.Enabled = BoolEnaDis
                DTPDD.Enabled = BoolEnaDis
                CmbDDBank.Enabled = BoolEnaDis
                If ChkBxDD.Checked = True Then
                    TxtDDAmt.SelectAll()
                    TxtDDAmt.Focus()
                Else
                    TxtDDAmt.Text = 0
                    TxtDDNo.Text = 0
                    ' Same reset as the cheque date, for the demand draft date.
                    DTPDD.Value = CDate(Format(ServerDate, "dd-MMM-yyyy"))
                End If
            Case "CD"
                BoolEnaDis = ChkBxDrCrCard.Checked
                TxtCrDrAmt.Enabled = BoolEnaDis
                TxtDrCrCardNo.Enabled = BoolEnaDis
                CmbCard.Enabled = BoolEnaDis
                If ChkBxDrCrCard.Checked = True Then
                    TxtCrDrAmt.SelectAll()
                    TxtCrDrAmt.Focus()
                Else
                    TxtCrDrAmt.Text = 0
                    TxtDrCrCardNo.Text = 0
                End If
            Case "VR"
                BoolEnaDis = ChkBxVoucher.Checked
                TxtVoucherAmt.Enabled = BoolEnaDis
                If ChkBxVoucher.Checked = True Then
                    ' The balance lookup is keyed by the numeric value of the form number with
                    ' type "V". Here V is the voucher type and W the wallet type.
                    If Get_WalletBalance(Val(TxtFormNo.Text), "V") = 0 Then
                    End If

                    TxtVoucherAmt.SelectAll()
                    TxtVoucherAmt.Focus()
                Else
                    ' Clears the box again and zeroes the amount, available balance and remaining
                    ' balance fields.
                    ChkBxVoucher.Checked = False
                    TxtVoucherAmt.Text = 0
                    TxtVAvailBal.Text = 0
                    TxtVRemBal.Text = 0
                End If
            Case "WL"
                BoolEnaDis = ChkBxWallet.Checked
                TxtWalletAmt.Enabled = BoolEnaDis
                If ChkBxWallet.Checked = True Then
                    If Get_WalletBalance(Val(TxtFormNo.Text), "W") = 0 Then
                    End If

                    TxtWalletAmt.SelectAll()
                    TxtWalletAmt.Focus()
                Else
                    ChkBxWallet.Checked = False
                    TxtWalletAmt.Text = 0
                    TxtWAvailBal.Text = 0
                    TxtWRemBal.Text = 0
                End If
            Case "CR"
                BoolEnaDis = ChkBxCredit.Checked
                TxtCreditAmt.Enabled = BoolEnaDis
                If ChkBxCredit.Checked = True Then
                    TxtCreditAmt.SelectAll()
                    TxtCreditAmt.Focus()
                Else
                    TxtCreditAmt.Text = 0
                End If
            Case "ER"
                BoolEnaDis = ChkBxEPP.Checked
                TxtEPPAmt.Enabled = BoolEnaDis
                If ChkBxEPP.Checked = True Then
                    ' A zero EPP balance jumps into the Else branch. That clears the box and
                    ' zeroes its fields as if the user had unticked it.
                    If Get_EPPBalance(Val(TxtFormNo.Text)) = 0 Then
                        GoTo EClear
                    End If
                    TxtEPPAmt.SelectAll()
                    TxtEPPAmt.Focus()
                Else
EClear:
                    ChkBxEPP.Checked = False
                    TxtEPPAmt.Text = 0
                    TxtEPPAvailBal.Text = 0
                    TxtEPPRemBal.Text = 0
                End If
            Case "CB"
                BoolEnaDis = ChkBxCashBack.Checked
                TxtCBAmt.Enabled = BoolEnaDis
                If ChkBxCashBack.Checked = True Then
                    ' Same zero-balance handling as EPP, for cash back.
                    If Get_CashBackBalance(Val(TxtFormNo.Text)) = 0 Then
                        GoTo CBClear
                    End If
                    TxtCBAmt.SelectAll()
                    TxtCBAmt.Focus()
                Else
CBClear:
                    ChkBxCashBack.Checked = False
                    TxtCBAmt.Text = 0
                    TxtCBAvailBal.Text = 0
                    TxtCBRemBal.Text = 0
                End If

            Case "DC"
                BoolEnaDis = ChkBxCouponDisc.Checked

                TxtNoOfCoupons.Enabled = BoolEnaDis

                ' Coupon discount needs a positive form number. Unticking, or a form number of 0
                ' or blank, goes straight to the clearing branch.
                If ChkBxCouponDisc.Checked = True And Val(TxtFormNo.Text) > 0 Then

                    ' If CheckDiscount fails, a warning is shown and the box is unticked. Control
                    ' then jumps to DCClear to hide the voucher panel and zero the coupon fields.
                    If CheckDiscount(Val(TxtFormNo.Text)) = False Then
                        MsgBox("Distributor's Joining Package Not Allow For Coupon Discount.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                        ChkBxCouponDisc.Checked = False
                        GoTo DCClear
                    Else


                        Me.PnlProdVoucher.Visible = True

                        ' IsUsed_TotalCouponDisc marks that the full coupon discount is already
                        ' used. The panel is hidden again and the box unticked, but the coupon
                        ' count and amount fields are not zeroed here.
                        If IsUsed_TotalCouponDisc = True Then

                            TxtNoOfCoupons.Enabled = False

                            MsgBox("Total Discount has been used by Distributor.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Used!!!")
                            Me.PnlProdVoucher.Visible = False
                            ChkBxCouponDisc.Checked = False

                        Else


                            TxtNoOfCoupons.Enabled = True
                            TxtNoOfCoupons.Focus()

                        End If


                    End If

                Else
' This label is reached from an untick, a missing form number, or a failed CheckDiscount. It
' resets the panel and the coupon fields.
DCClear:
                    Me.PnlProdVoucher.Visible = False
                    TxtNoOfCoupons.Enabled = False
                    ChkBxCouponDisc.Checked = False
                    TxtNoOfCoupons.Text = 0
                    TxtCouponAmt.Text = 0


                End If

                ' These lines sit after the If block, so they run in every DC path, the clearing
                ' ones included.
                TxtNoOfCoupons.SelectAll()
                TxtNoOfCoupons.Focus()

        End Select

        ' Val turns blank or non-numeric text into 0, so zeroed or empty fields add nothing.
        ' Example: bank 500 and card 300 on a total of 1000 give a total paid of 800 and cash of
        ' 200.
        RoundingAmt = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCouponAmt.Text) + Val(TxtEPPAmt.Text) + Val(TxtCBAmt.Text)
        LblTotalPay.Text = Val(RoundingAmt)
        ' Cash is the bill total minus all non-cash payments. It goes negative if they exceed the
        ' total.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(RoundingAmt)
    End Sub
#End Region

End Class
