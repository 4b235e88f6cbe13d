' Builds three parallel summaries of how a party bill is being paid from the payment-mode controls
' on the form, and stores them in the form's shared fields PaymentDetail_Str, PayMode_Str and
' PayMode_Prefix. The modes are checked in a fixed order: bank, cheque, DD, card, voucher, wallet,
' credit, then cash. Each mode that qualifies adds one entry to every string, so position n refers
' to the same mode in all three.
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Function Generate_PayModeString() As String
        ' Clearing all three fields first makes each call rebuild them from the form's current
        ' state, so a mode dropped since an earlier call does not linger.
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        ' A mode counts only when its box is checked and its amount is above zero. Val reads
        ' leading digits and gives 0 for blank or non-numeric text, so a checked box with an empty
        ' amount adds nothing.
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then
            ' Bank is tested first, so its entry never needs a leading separator.
            PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text)
            PayMode_Str = ChkBxBank.Text
            PayMode_Prefix = ChkBxBank.AccessibleName
        End If
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            ' A separator is added only when an earlier entry exists. PaymentDetail_Str uses a
            ' comma and space, while the other two strings use a bare comma.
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
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCredit.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxCredit.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash depends only on its amount and has no checkbox. It is always the last entry and
        ' uses the fixed text Cash and the letter C instead of control properties.
        If Val(Me.TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & "Cash"
            PayMode_Prefix = PayMode_Prefix & "C"
            ' For example, bank 500 and cash "200.50" give PaymentDetail_Str "<bank tag>:500,
            ' Cash:200.5" and PayMode_Prefix "<bank accessible name>,C".
            PaymentDetail_Str = PaymentDetail_Str & "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function
End Class
