' Collects the repurchase bill's chosen payment modes into three comma-separated strings kept in
' form fields shared with the rest of the class. Each pay-mode check box has a paired amount text
' box. When the box is ticked and its amount is positive, the mode adds its caption, its
' AccessibleName code and a Tag:amount pair. Cash has no check box and counts whenever its amount
' is positive. A single handler sends every check box event to Set_PayModeEnaDisability with the
' sender, so the enable and disable rules for each mode sit in one routine.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Each box is wired to both Click and CheckedChanged, so a mouse click that toggles a box
    ''' calls Set_PayModeEnaDisability twice. That routine must give the same result when it runs
    ''' again.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxDrCrCard.Click, ChkBxDrCrCard.CheckedChanged, ChkBxCredit.Click, ChkBxCredit.CheckedChanged, ChkBxDD.Click, ChkBxDD.CheckedChanged, ChkBxChq.Click, ChkBxChq.CheckedChanged, ChkBxBank.Click, ChkBxBank.CheckedChanged, ChkBxWallet.Click, ChkBxWallet.CheckedChanged, ChkBxVoucher.Click, ChkBxVoucher.CheckedChanged, ChkBxCouponDisc.Click, ChkBxCouponDisc.CheckedChanged, ChkBxEPP.Click, ChkBxEPP.CheckedChanged, ChkBxCashBack.Click, ChkBxCashBack.CheckedChanged, ChkBxFPVoucher.Click, ChkBxFPVoucher.CheckedChanged
        Set_PayModeEnaDisability(sender)
    End Sub

    ''' <summary>
    ''' The results go into PaymentDetail_Str, PayMode_Str and PayMode_Prefix rather than a returned
    ''' value, so callers read those fields after the call. Modes are appended in a fixed order,
    ''' bank first and cash last, and the three strings stay aligned entry by entry.
    ''' </summary>
    Private Function Generate_PayModeString() As String

        ' Clearing all three strings first stops a mode unticked since the last call from
        ' lingering. It also lets the empty-string tests below decide whether a separator is
        ' needed.
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        ' Val reads only leading digits, so blank or non-numeric text gives 0 and the mode is
        ' skipped even when ticked, while "12abc" counts as 12. The amount is written back through
        ' Val too, so "250.50" is stored as 250.5.
        If ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 Then
            PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text)
            PayMode_Str = ChkBxBank.Text
            PayMode_Prefix = ChkBxBank.AccessibleName
        End If
        If ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0 Then
            ' Detail entries are joined with a comma and a space, but names and prefixes use a
            ' bare comma, so code that splits these strings must use the matching separator.
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxChq.Text
            PayMode_Prefix &= ChkBxChq.AccessibleName
            PaymentDetail_Str &= ChkBxChq.Tag & ":" & Val(TxtChqAmt.Text)
        End If
        If ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxDD.Text
            PayMode_Prefix &= ChkBxDD.AccessibleName
            PaymentDetail_Str &= ChkBxDD.Tag & ":" & Val(TxtDDAmt.Text)
        End If
        If ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxDrCrCard.Text
            PayMode_Prefix &= ChkBxDrCrCard.AccessibleName
            PaymentDetail_Str &= ChkBxDrCrCard.Tag & ":" & Val(TxtCrDrAmt.Text)
        End If
        If ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxVoucher.Text
            PayMode_Prefix &= ChkBxVoucher.AccessibleName
            PaymentDetail_Str &= ChkBxVoucher.Tag & ":" & Val(TxtVoucherAmt.Text)
        End If
        If ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxWallet.Text
            PayMode_Prefix &= ChkBxWallet.AccessibleName
            PaymentDetail_Str &= ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If ChkBxCouponDisc.Checked And Val(TxtCouponAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxCouponDisc.Text
            PayMode_Prefix &= ChkBxCouponDisc.AccessibleName
            PaymentDetail_Str &= ChkBxCouponDisc.Tag & ":" & Val(TxtCouponAmt.Text)
        End If
        If ChkBxEPP.Checked And Val(TxtEPPAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxEPP.Text
            PayMode_Prefix &= ChkBxEPP.AccessibleName
            PaymentDetail_Str &= ChkBxEPP.Tag & ":" & Val(TxtEPPAmt.Text)
        End If
        If ChkBxCashBack.Checked And Val(TxtCBAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxCashBack.Text
            PayMode_Prefix &= ChkBxCashBack.AccessibleName
            PaymentDetail_Str &= ChkBxCashBack.Tag & ":" & Val(TxtCBAmt.Text)
        End If
        If ChkBxFPVoucher.Checked And Val(TxtFPVoucherAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxFPVoucher.Text
            PayMode_Prefix &= ChkBxFPVoucher.AccessibleName
            PaymentDetail_Str &= ChkBxFPVoucher.Tag & ":" & Val(TxtFPVoucherAmt.Text)
        End If

        If ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= ChkBxCredit.Text
            PayMode_Prefix &= ChkBxCredit.AccessibleName
            PaymentDetail_Str &= ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash is included for any positive amount, with the fixed name "Cash" and the prefix "C".
        If Val(TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str &= ", "
            If PayMode_Str <> "" Then PayMode_Str &= ","
            If PayMode_Prefix <> "" Then PayMode_Prefix &= ","
            PayMode_Str &= "Cash"
            PayMode_Prefix &= "C"
            ' For example, bank 500 and cash 200 give a detail string of the bank Tag followed by
            ' ":500, Cash:200", a name string of the bank caption followed by ",Cash", and a
            ' prefix string of the bank AccessibleName followed by ",C".
            PaymentDetail_Str &= "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function

End Class
