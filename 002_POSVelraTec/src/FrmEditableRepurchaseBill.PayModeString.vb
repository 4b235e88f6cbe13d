' Builds the payment-mode summary for a repurchase bill from the form's pay-mode checkboxes and
' amount boxes, and sends every checkbox change or click to Set_PayModeEnaDisability.
' Generate_PayModeString rebuilds three form-level strings from scratch: PaymentDetail_Str pairs
' each mode's Tag with its amount, PayMode_Str lists the checkbox captions, and PayMode_Prefix
' lists their AccessibleName values. Modes are appended in a fixed order, bank through credit,
' with cash always last, so the three strings line up entry by entry. A mode is added only when
' its box is checked and its amount parses above zero; cash needs only a positive amount.
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Both Click and CheckedChanged are handled for each of the ten boxes, so one user action can
    ''' call Set_PayModeEnaDisability more than once with the same sender.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxCashBack.CheckedChanged, ChkBxBank.CheckedChanged, ChkBxChq.CheckedChanged, ChkBxCredit.CheckedChanged, ChkBxCouponDisc.CheckedChanged, ChkBxDD.CheckedChanged, ChkBxDrCrCard.CheckedChanged, ChkBxEPP.CheckedChanged, ChkBxVoucher.CheckedChanged, ChkBxWallet.CheckedChanged, ChkBxCashBack.Click, ChkBxBank.Click, ChkBxChq.Click, ChkBxCredit.Click, ChkBxCouponDisc.Click, ChkBxDD.Click, ChkBxDrCrCard.Click, ChkBxEPP.Click, ChkBxVoucher.Click, ChkBxWallet.Click
        Set_PayModeEnaDisability(sender)
    End Sub

    Private Function Generate_PayModeString() As String
        ' Clearing all three fields first makes each call a full rebuild; without it, repeated
        ' calls would append duplicate entries to the previous summary.
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        ' Val reads the leading number and yields 0 for blank or non-numeric text, so such boxes
        ' are skipped; it also stops at a comma, so "1,000" counts as 1. The first mode needs no
        ' separator check because the strings were just emptied.
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then
            ' Val returns a Double, so a typed "500.50" is written as "500.5" after the colon.
            PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text)
            PayMode_Str = ChkBxBank.Text
            PayMode_Prefix = ChkBxBank.AccessibleName
        End If
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            ' A separator is added only when a string already has content, so no leading comma
            ' appears; PaymentDetail_Str uses a comma and space while the other two use a bare
            ' comma. Every later block repeats this pattern.
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxChq.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxChq.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxChq.Tag & ":" & Val(TxtChqAmt.Text)
        End If
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDD.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxDD.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDD.Tag & ":" & Val(TxtDDAmt.Text)
        End If
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDrCrCard.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxDrCrCard.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDrCrCard.Tag & ":" & Val(TxtCrDrAmt.Text)
        End If
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxVoucher.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxVoucher.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxVoucher.Tag & ":" & Val(TxtVoucherAmt.Text)
        End If
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxWallet.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxWallet.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If ChkBxCouponDisc.Checked = True And Val(TxtCouponAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCouponDisc.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxCouponDisc.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCouponDisc.Tag & ":" & Val(TxtCouponAmt.Text)
        End If
        If ChkBxEPP.Checked = True And Val(TxtEPPAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxEPP.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxEPP.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxEPP.Tag & ":" & Val(TxtEPPAmt.Text)
        End If
        If ChkBxCashBack.Checked = True And Val(TxtCBAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCashBack.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxCashBack.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCashBack.Tag & ":" & Val(TxtCBAmt.Text)
        End If
        ' Credit is the last checkbox mode appended, so when both are present it always comes just
        ' before cash in all three strings.
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCredit.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxCredit.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash has no checkbox: any positive amount adds fixed labels. Example: bank checked with
        ' 500 and cash 200 gives PaymentDetail_Str = bank Tag & ":500, Cash:200", PayMode_Str =
        ' bank Text & ",Cash", and PayMode_Prefix = bank AccessibleName & ",C".
        If Val(TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & "Cash"
            PayMode_Prefix = PayMode_Prefix & "C"
            PaymentDetail_Str = PaymentDetail_Str & "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function
End Class
