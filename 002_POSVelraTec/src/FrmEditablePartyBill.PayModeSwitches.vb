' Keeps the bill's split-payment panel consistent and turns it into payment strings. Ticking one
' of the seven payment-mode checkboxes enables that mode's entry fields; clearing it zeroes them.
' Each toggle then re-sums the non-cash amounts and puts whatever is left of the bill total into
' the cash box. Generate_PayModeString reads those same boxes, including that derived cash figure,
' to fill three shared string fields. In this code, cash is recomputed only inside
' Set_PayModeEnaDisability, so TxtCashAmt is only as current as the last checkbox event.
Imports BlBillCalculation
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Maps the sender's Tag to a two-letter code, so only the block for that mode runs. An
    ''' unmatched Tag leaves LStr empty and skips every block, but the total and cash are still
    ''' recomputed at the end.
    ''' </summary>
    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)
        Dim ChkFlag As Boolean = False, LStr As String = ""
        Dim totAmt As Double = 0
        ' Every toggle of any mode resets the cash discount percentage, whichever mode changed.
        TxtCashDiscPer.Text = 0

        ' Obj is late-bound, and the Tag is lowercased, so any casing of "Cheque" matches. Credit
        ' and debit card share "CD" because one checkbox and one amount box serve both.
        Select Case LCase(Obj.Tag)

            Case "bank deposit" : LStr = "BD"
            Case "cheque" : LStr = "CQ"
            Case "dd" : LStr = "DD"
            Case "cr. card", "dr. card" : LStr = "CD"
            Case "voucher" : LStr = "VR"
            Case "wallet" : LStr = "WL"
            Case "credit" : LStr = "CR"

        End Select

        If Trim(UCase(LStr)) = "BD" Then
            ChkFlag = ChkBxBank.Checked
            TxtBankAmt.Enabled = ChkFlag
            CmbBank.Enabled = ChkFlag
            TxtAcNo.Enabled = ChkFlag
            TxtIFSCCode.Enabled = ChkFlag
            ' When ticked, the amount is selected and focused so typing replaces it. When cleared,
            ' the amount and its detail fields are set to 0, so the mode drops out of totAmt
            ' below.
            If ChkBxBank.Checked = True Then
                TxtBankAmt.SelectAll()
                TxtBankAmt.Focus()
            Else
                TxtBankAmt.Text = 0
                TxtAcNo.Text = 0
                TxtIFSCCode.Text = 0
            End If
        End If

        If Trim(UCase(LStr)) = "CQ" Then
            ChkFlag = ChkBxChq.Checked
            TxtChqAmt.Enabled = ChkFlag
            TxtChqNo.Enabled = ChkFlag
            DTPChq.Enabled = ChkFlag
            CmbChqBank.Enabled = ChkFlag
            If ChkBxChq.Checked = True Then
                TxtChqAmt.SelectAll()
                TxtChqAmt.Focus()
            Else
                TxtChqAmt.Text = 0
                TxtChqNo.Text = 0
                ' The date picker is reset from a formatted ServerDate string, which VB converts
                ' back to a Date on assignment.
                DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If

        If Trim(UCase(LStr)) = "DD" Then
            ChkFlag = ChkBxDD.Checked
            TxtDDAmt.Enabled = ChkFlag
            TxtDDNo.Enabled = ChkFlag
            DTPDD.Enabled = ChkFlag
            CmbDDBank.Enabled = ChkFlag
            If ChkBxDD.Checked = True Then
                TxtDDAmt.SelectAll()
                TxtDDAmt.Focus()
            Else
                TxtDDAmt.Text = 0
                TxtDDNo.Text = 0
                DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
            End If
        End If

        If Trim(UCase(LStr)) = "CD" Then
            ChkFlag = ChkBxDrCrCard.Checked
            TxtCrDrAmt.Enabled = ChkFlag
            TxtDrCrCardNo.Enabled = ChkFlag
            CmbCard.Enabled = ChkFlag
            If ChkBxDrCrCard.Checked = True Then
                TxtCrDrAmt.SelectAll()
                TxtCrDrAmt.Focus()
            Else
                TxtCrDrAmt.Text = 0
                TxtDrCrCardNo.Text = 0
            End If
        End If

        If Trim(UCase(LStr)) = "VR" Then
            ChkFlag = ChkBxVoucher.Checked
            TxtVoucherAmt.Enabled = ChkFlag
            TxtVTtlDisc.Enabled = ChkFlag
            TxtVUsedDisc.Enabled = ChkFlag
            TxtVRemDisc.Enabled = ChkFlag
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

        If Trim(UCase(LStr)) = "WL" Then

            ChkFlag = ChkBxWallet.Checked
            TxtWalletAmt.Enabled = ChkFlag
            If ChkBxWallet.Checked = True Then
                Dim L_Product_Type As String = "A"
                ' The product type defaults to "A" unless the combo has items and non-empty text.
                ' The wallet balance is fetched again on every event that finds the box ticked.
                If CmbProductType.Items.Count > 0 And CmbProductType.Text <> "" Then
                    L_Product_Type = Trim(CmbProductType.SelectedValue)
                End If
                TxtWAvailBal.Text = Call_Get_PartyWalletBalance(Trim(L_Product_Type))
                TxtWalletAmt.SelectAll()
                TxtWalletAmt.Focus()
            Else
                ChkBxWallet.Checked = False
                TxtWalletAmt.Text = 0
                TxtWAvailBal.Text = 0
                TxtWRemBal.Text = 0
            End If
        End If

        If Trim(UCase(LStr)) = "CR" Then
            ChkFlag = ChkBxCredit.Checked
            TxtCreditAmt.Enabled = ChkFlag
            If ChkBxCredit.Checked = True Then
                TxtCreditAmt.SelectAll()
                TxtCreditAmt.Focus()

            Else
                TxtCreditAmt.Text = 0
            End If
        End If

        ' Val reads the leading number of each box and gives 0 for blank or non-numeric text. For
        ' example, with a total of 1000, a cheque of 300 and a card payment of 200, totAmt is 500
        ' and cash becomes 500. With a card payment of 1200 instead, cash becomes -200.
        totAmt = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        LblTotalPay.Text = Val(totAmt)

        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(totAmt)
    End Sub

    ''' <summary>
    ''' Bound to both Click and CheckedChanged for all seven checkboxes, so one user click can run
    ''' the routine twice. CheckedChanged also fires when code changes Checked. A repeat run gives
    ''' the same fields for the same checked state, apart from refetching the wallet balance and
    ''' refocusing.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ChkBxDrCrCard.Click, ChkBxDrCrCard.CheckedChanged, ChkBxCredit.Click, ChkBxCredit.CheckedChanged, _
            ChkBxDD.Click, ChkBxDD.CheckedChanged, ChkBxChq.Click, ChkBxChq.CheckedChanged, _
            ChkBxBank.Click, ChkBxBank.CheckedChanged, ChkBxWallet.Click, ChkBxWallet.CheckedChanged, _
            ChkBxVoucher.Click, ChkBxVoucher.CheckedChanged

        Set_PayModeEnaDisability(sender)

    End Sub

    ''' <summary>
    ''' Results go into PaymentDetail_Str, PayMode_Str and PayMode_Prefix rather than the return
    ''' value.
    ''' </summary>
    Private Function Generate_PayModeString() As String
        ' The three fields are cleared first, so a second call rebuilds them instead of appending
        ' to earlier output.
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        ' A mode contributes only when it is ticked and its amount is above 0. The checkbox Text
        ' goes into PayMode_Str, its AccessibleName into PayMode_Prefix, and "Tag:amount" into
        ' PaymentDetail_Str. The fixed order is bank, cheque, DD, card, voucher, wallet, credit,
        ' then cash, and every mode writes to all three strings. That keeps the nth entry of each
        ' string for the same mode.
        If (ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0) Then
            PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text)
            PayMode_Str = ChkBxBank.Text
            PayMode_Prefix = ChkBxBank.AccessibleName
        End If
        If (ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0) Then
            ' Details are joined with ", ", while names and prefixes use a bare ",". Each
            ' separator is added only after a non-empty string, so there is never a leading comma.
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxChq.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxChq.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxChq.Tag & ":" & Val(TxtChqAmt.Text)
        End If
        If (ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDD.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxDD.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDD.Tag & ":" & Val(TxtDDAmt.Text)
        End If

        If (ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDrCrCard.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxDrCrCard.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDrCrCard.Tag & ":" & Val(TxtCrDrAmt.Text)
        End If
        If (ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxVoucher.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxVoucher.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxVoucher.Tag & ":" & Val(TxtVoucherAmt.Text)
        End If
        If (ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxWallet.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxWallet.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If (ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCredit.Text
            PayMode_Prefix = PayMode_Prefix & ChkBxCredit.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash has no checkbox and is included whenever the derived cash amount is above 0, using
        ' the literals "Cash" and "C". A negative remainder, such as -200 from overpaying by card,
        ' is left out. With a cheque of 300 and cash of 700, PaymentDetail_Str ends "...:300,
        ' Cash:700" and PayMode_Prefix ends ",C".
        If (Val(TxtCashAmt.Text) > 0) Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & "Cash"
            PayMode_Prefix = PayMode_Prefix & "C"
            PaymentDetail_Str = PaymentDetail_Str & "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function
End Class
