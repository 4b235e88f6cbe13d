' Handles the non-cash payment modes of the customer bill form. Every payment checkbox routes its
' Click and CheckedChanged events through one handler into Set_PayModeEnaDisability. That method
' maps the checkbox Tag to a two-letter code, enables or clears that mode's inputs, and then
' re-totals every non-cash amount, putting the rest of the bill into the cash box.
' Generate_PayModeString later reads the same checkboxes and amount boxes. From them it rebuilds
' three comma-joined strings held in form-level fields: a detail list with amounts, a list of
' captions and a list of AccessibleName prefixes.
Imports System.Data.SqlClient
Imports System.Resources
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Obj is late-bound, so it only needs a Tag property. A Tag outside the listed texts (compared
    ''' case-insensitively) leaves the code empty, so no block runs. The totals at the end are still
    ''' recomputed.
    ''' </summary>
    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)
        Dim Enb As Boolean = False
        Dim UCase_PayMode As String = ""
        Dim UseAmount As Double = 0
        ' Every toggle of any mode clears the cash-discount percentage, whichever checkbox
        ' changed.
        TxtCashDiscPer.Text = 0
        If LCase(Obj.Tag) = "bank deposit" Then
            UCase_PayMode = "BD"
        ElseIf LCase(Obj.Tag) = "cheque" Then
            UCase_PayMode = "CQ"
        ElseIf LCase(Obj.Tag) = "dd" Then
            UCase_PayMode = "DD"
        ElseIf LCase(Obj.Tag) = "cr. card" Or LCase(Obj.Tag) = "dr. card" Then
            UCase_PayMode = "CD"
        ElseIf LCase(Obj.Tag) = "voucher" Then
            UCase_PayMode = "VR"
        ElseIf LCase(Obj.Tag) = "wallet" Then
            UCase_PayMode = "WL"
        ElseIf LCase(Obj.Tag) = "credit" Then
            UCase_PayMode = "CR"
        End If


        ' Each block below follows the same rule. Checked enables the mode's fields and puts the
        ' caret in its amount box. Unchecked disables them and zeroes them, so that mode's amount
        ' drops out of the totals below.
        If Trim(UCase(UCase_PayMode)) = "BD" Then
            Enb = ChkBxBank.Checked
            TxtBankAmt.Enabled = Enb
            CmbBank.Enabled = Enb
            TxtAcNo.Enabled = Enb
            TxtIFSCCode.Enabled = Enb
            If ChkBxBank.Checked = True Then
                TxtBankAmt.SelectAll()
                TxtBankAmt.Focus()
            Else
                ' The numeric 0 becomes the text "0", so the account number and IFSC boxes show
                ' "0" rather than being blank.
                TxtBankAmt.Text = 0
                TxtAcNo.Text = 0
                TxtIFSCCode.Text = 0
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "CQ" Then
            Enb = ChkBxChq.Checked
            TxtChqAmt.Enabled = Enb
            TxtChqNo.Enabled = Enb
            DTPChq.Enabled = Enb
            CmbChqBank.Enabled = Enb
            If ChkBxChq.Checked = True Then
                TxtChqAmt.SelectAll()
                TxtChqAmt.Focus()
            Else
                TxtChqAmt.Text = 0
                TxtChqNo.Text = 0
                ' The date is formatted to a day-month-year string and converted back on
                ' assignment, so the picker returns to the server date with no time part.
                DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "DD" Then
            Enb = ChkBxDD.Checked
            TxtDDAmt.Enabled = Enb
            TxtDDNo.Enabled = Enb
            DTPDD.Enabled = Enb
            CmbDDBank.Enabled = Enb

            If ChkBxDD.Checked = True Then
                TxtDDAmt.SelectAll()
                TxtDDAmt.Focus()
            Else
                TxtDDAmt.Text = 0
                TxtDDNo.Text = 0
                DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "CD" Then
            Enb = ChkBxDrCrCard.Checked
            TxtCrDrAmt.Enabled = Enb
            TxtDrCrCardNo.Enabled = Enb
            CmbCard.Enabled = Enb
            If ChkBxDrCrCard.Checked = True Then
                TxtCrDrAmt.SelectAll()
                TxtCrDrAmt.Focus()
            Else
                TxtCrDrAmt.Text = 0
                TxtDrCrCardNo.Text = 0
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "VR" Then
            Enb = ChkBxVoucher.Checked
            TxtVoucherAmt.Enabled = Enb
            TxtVTtlDisc.Enabled = Enb
            TxtVUsedDisc.Enabled = Enb
            TxtVRemDisc.Enabled = Enb
            If ChkBxVoucher.Checked = True Then
                TxtVoucherAmt.SelectAll()
                TxtVoucherAmt.Focus()
            Else
                TxtVoucherAmt.Text = 0
                TxtVTtlDisc.Text = 0
                TxtVUsedDisc.Text = 0
                TxtVRemDisc.Text = 0
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "WL" Then
            Enb = ChkBxWallet.Checked
            TxtWalletAmt.Enabled = Enb
            TxtWAvailBal.Enabled = Enb
            TxtWRemBal.Enabled = Enb
            ' Wallet is the only mode here that calls GetCardData when it is checked, and it does
            ' so before the amount box gets focus.
            If ChkBxWallet.Checked = True Then
                GetCardData()
                TxtWalletAmt.SelectAll()
                TxtWalletAmt.Focus()
            Else
                ChkBxWallet.Checked = False
                TxtWalletAmt.Text = 0
                TxtWAvailBal.Text = 0
                TxtWRemBal.Text = 0
            End If
        End If
        If Trim(UCase(UCase_PayMode)) = "CR" Then
            Enb = ChkBxCredit.Checked
            TxtCreditAmt.Enabled = Enb
            If ChkBxCredit.Checked = True Then
                TxtCreditAmt.SelectAll()
                TxtCreditAmt.Focus()
            Else
                TxtCreditAmt.Text = 0
            End If
        End If

        ' All seven non-cash boxes are summed, not just the mode that changed. Val gives 0 for
        ' blank or non-numeric text. For example, with a total of 1000, card 600 and voucher 150,
        ' UseAmount is 750.
        UseAmount = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + _
        Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        LblTotalPay.Text = Val(UseAmount)

        ' Cash is whatever the non-cash modes leave of the total: 1000 - 750 = 250 in the example
        ' above. If the non-cash amounts exceed the total, this becomes negative, and nothing in
        ' this method limits it.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(UseAmount)
    End Sub
    ''' <summary>
    ''' A single mouse click raises both Click and CheckedChanged, so the method can run twice. Each
    ''' run reads only the current control state, so the totals come out the same. Setting Checked
    ''' from code also lands here through CheckedChanged.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxBank.Click, ChkBxBank.CheckedChanged, _
                ChkBxCredit.Click, ChkBxCredit.CheckedChanged, _
                ChkBxDD.Click, ChkBxDD.CheckedChanged, _
                ChkBxChq.Click, ChkBxChq.CheckedChanged, _
                ChkBxDrCrCard.Click, ChkBxDrCrCard.CheckedChanged, _
                ChkBxVoucher.Click, ChkBxVoucher.CheckedChanged, _
                ChkBxWallet.Click, ChkBxWallet.CheckedChanged
        Set_PayModeEnaDisability(sender)
    End Sub
    ''' <summary>
    ''' The results live in PaymentDetail_Str, PayMode_Str and PayMode_Prefix. All three are emptied
    ''' first, so repeated calls rebuild them rather than append to earlier output.
    ''' </summary>
    Private Function Generate_PayModeString() As String
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        ' A mode is listed only when its box is checked and its amount is above zero. Modes are
        ' appended in a fixed order: bank, cheque, DD, card, voucher, wallet, credit, then cash.
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then
            PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text)
            PayMode_Str = ChkBxBank.Text
            PayMode_Prefix = ChkBxBank.AccessibleName
        End If
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            ' A separator is added only when the string already holds a mode, so there is never a
            ' leading comma. The detail list uses ", " while the caption and prefix lists use ","
            ' with no space.
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxChq.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxChq.AccessibleName
            ' Each detail entry is the mode's Tag, a colon and the numeric amount. For cheque 600
            ' plus cash 250, the result is the cheque Tag followed by ":600, Cash:250".
            PaymentDetail_Str = PaymentDetail_Str & ChkBxChq.Tag & ":" & Val(TxtChqAmt.Text)
        End If
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxDD.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxDD.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDD.Tag & ":" & Val(TxtDDAmt.Text)
        End If
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxDrCrCard.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxDrCrCard.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDrCrCard.Tag & ":" & Val(TxtCrDrAmt.Text)
        End If
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxVoucher.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxVoucher.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxVoucher.Tag & ":" & Val(TxtVoucherAmt.Text)
        End If
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxWallet.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxWallet.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + ChkBxCredit.Text
            PayMode_Prefix = PayMode_Prefix + ChkBxCredit.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash has no checkbox. It is listed whenever the computed remainder is positive, with the
        ' fixed caption "Cash" and prefix "C". A zero or negative remainder is left out.
        If Val(TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str + ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str + ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix + ","
            PayMode_Str = PayMode_Str + "Cash"
            PayMode_Prefix = PayMode_Prefix + "C"
            PaymentDetail_Str = PaymentDetail_Str + "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function
End Class
