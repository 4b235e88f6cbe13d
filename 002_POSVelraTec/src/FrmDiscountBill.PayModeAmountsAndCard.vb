' Payment-mode panel handling, member and smart-card lookup, extra-discount lookup and change-due
' calculation for the discount bill form. Whenever any non-cash amount box changes, the cash
' amount is recomputed as the bill total minus those amounts, the wallet amount is capped at the
' available balance, and the pay-mode link is relabelled from its Tag with the names of the modes
' in use. GetCardData runs only when IsCall_CheckCardPrcss_ is True and Flag is non-zero, and
' ReSet_Paymode clears that flag. GetCardData calls CardProcess, which reads the member code off
' the card into TxtPartyCode, and then fills the wallet amount from the available balance.
Imports System.Data.SqlClient
Imports BisplSobmSCard.SCard
Imports FlexCell

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub LnkLblHide_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHide.LinkClicked
        PnlPayMode.Visible = False
        ' And binds tighter than Or in VB, so each checked box is paired with its own amount; a
        ' mode counts only when it is ticked and its amount is above zero.
        If (ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 Or _
            ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0 Or _
            ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0 Or _
            ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0 Or _
            ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0 Or _
            ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Or _
            ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0) Then
            ' Only a plain "..USED" suffix is set here; the text-changed handler writes the fuller
            ' label with the mode list.
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll()
            TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll()
            TxtDelvPlace.Focus()
        End If
    End Sub


    Private Sub TxtBankAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBankAmt.TextChanged, TxtWalletAmt.TextChanged, TxtDDAmt.TextChanged, TxtCrDrAmt.TextChanged, TxtVoucherAmt.TextChanged, TxtChqAmt.TextChanged, TxtCreditAmt.TextChanged
        Dim TotPayment As Double = 0
        TotPayment = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        ' Cash takes whatever the other modes leave, e.g. total 1000 with bank 300 and wallet 200
        ' gives cash 500; a negative result means the payments exceed the total.
        TxtCashAmt.Text = Math.Round(Val(TxtTotalAmount.Text) - Val(TotPayment), 2)
        TxtCashAmt.Text = Math.Round(Val(TxtCashAmt.Text), 2)
        LblTotalPay.Text = Val(TotPayment)
        Used_PayModePrefix = ""
        ' Each used mode adds its AccessibleName and a comma, in a fixed order: bank, cheque, DD,
        ' card, voucher, wallet, credit.
        If ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxBank.AccessibleName & ","
        If ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxChq.AccessibleName & ","
        If ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxDD.AccessibleName & ","
        If ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxDrCrCard.AccessibleName & ","
        If ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxVoucher.AccessibleName & ","
        If ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxWallet.AccessibleName & ","
            ' Lowering the wallet box re-raises this same handler, which then totals again with
            ' the capped amount.
            If Val(TxtWalletAmt.Text) > Val(TxtWAvailBal.Text) Then
                TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
            End If
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then TxtWRemBal.Text = (Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text))
        End If
        If ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxCredit.AccessibleName & ","
        If Used_PayModePrefix <> "" Then
            ' Drops the trailing comma, so "A,B," becomes "A,B" in the label.
            Used_PayModePrefix = Microsoft.VisualBasic.Left(Used_PayModePrefix, Len(Used_PayModePrefix) - 1)
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED..(" & Used_PayModePrefix & ")"
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
        End If

        ' For a zero or negative bill total, the box just edited is silently reset to 0.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) <= 0 Then
            sender.text = 0
        End If
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) > 0 Then
            MsgBox("Warning :-" & vbCrLf & _
                   "Total Amount: " & Val(TxtTotalAmount.Text) & "." & vbCrLf & _
                   "Total Payment: " & Val(TotPayment) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            ' Resetting the edited box re-raises this handler, so cash and the label are
            ' recomputed without the excess amount.
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the extra discount for the party group and product as text, or "0" when no
    ''' M_ExtraDiscount row matches; only the first row is used.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim ResultData As New DataSet
        Dim Qstr As String = ""
        Dim Disc As String = 0

        ' The group id is forced numeric through Val and single quotes in the product id are
        ' doubled before being placed in the query text.
        Qstr = "Select ExtraDiscount From M_ExtraDiscount Where GroupId='" & Val(TxtPartyGroupId.Text) & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"

        MyWs.RetrData(ResultData, "M_ExtraDiscount", Qstr, DsnName, UserName, Passw)
        If ResultData.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            Disc = ResultData.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        End If

        Return Disc
    End Function

    ''' <summary>
    ''' Toggles the panel on each click, then sets the label and focus the same way the hide link
    ''' does.
    ''' </summary>
    Private Sub LnkLblPayMode_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblPayMode.LinkClicked
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        Else
            PnlPayMode.Visible = True
        End If
        If (ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 Or _
           ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0 Or _
           ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0 Or _
           ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0 Or _
           ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0 Or _
           ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Or _
           ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0) Then
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll()
            TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll()
            TxtDelvPlace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Setting each box True before False guarantees a real change on the second assignment, so any
    ''' CheckedChanged handling runs even for boxes that were already clear.
    ''' </summary>
    Private Sub ReSet_Paymode()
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
        ' The formatted date string is converted back to a Date, so both pickers get the server
        ' date with no time part.
        DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblTotalPay.Text = 0
        LnkLblPayMode.Text = LnkLblPayMode.Tag
        PnlPayMode.Visible = False
        ' Clearing this flag makes GetCardData exit at once until it is set again.
        IsCall_CheckCardPrcss_ = False
    End Sub

    Private Sub TxtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.LostFocus
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
    End Sub

    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col

        ' The tooltip is updated only for rows with a product code; column 2 supplies the product
        ' name.
        If Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) <> "" Then
            ToolTip1.SetToolTip(Sender, "Active Row Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbCrLf & "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbCrLf & "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
        End If
    End Sub

    Private Sub TxtPartyCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyCode.LostFocus
        Dim xMemCode As String = sender.text
        If Trim(xMemCode) <> "" Then
            MemKitId_ = 0
            MemActiveStatus_ = ""

            Dim OutData As String = ""
            ' The member details come back as one semicolon-separated string; fields 0 and 6 to 9
            ' feed the name, kit id, active status, state code and form number.
            OutData = Get_MemberName(sender.text, True, False, "Id Not Found!!!")
            Dim Arr() As String = OutData.Split(";")
            If Trim(OutData) <> "" Then
                TxtPartyName.Text = Arr(0)
                MemKitId_ = Arr(6)
                MemActiveStatus_ = Arr(7)
                TxtPartyStateCode.Text = Arr(8)
                TxtFormNo.Text = Arr(9)

                IsPreferCustomer = (False)
                Reset_Form(True, True)
                TxtRemarks.Focus()
            End If
            ' An empty party name after the lookup blanks the code and every member field, so no
            ' half-filled party is kept.
            If TxtPartyName.Text = "" Then
                TxtPartyCode.Text = ""
                MemKitId_ = ""
                MemActiveStatus_ = ""
                TxtPartyStateCode.Text = ""
                TxtFormNo.Text = ""
            End If
        End If
    End Sub

    Private Sub GetFtype()
    End Sub

    Private Sub CardProcess()
        Dim stdNo As String
        Dim LocalDataFile As String
        Dim PPCKey As String
        Dim PrKID As String
        Dim KeyCd As String
        TxtSCard.Visible = False
        SCard.SecurityCode = "<SMARTCARD_SECURITY_CODE>"
        SCard.SecCode = "<SMARTCARD_SEC_CODE>"
        SCard.PinNo = "<SMARTCARD_PIN>"

        SCard.Connect()

        If SCard.PinVerify() = False Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
        Else
            ' Byte 255 filler is stripped from each field read from the card before it is used.
            TxtSCard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")
            PPCKey = TxtSCard.Text
            ' The key is derived from a number read off the card: e.g. a read of "80" gives 80 -
            ' 15 = 65, so Chr(65) and SCard.Key = 65, and later fields are decrypted with that
            ' key.
            PPCKey = Chr(Val(Trim(PPCKey)) - 15)
            SCard.Key = Asc(PPCKey)
            KeyCd = PPCKey
            TxtSCard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
            PrKID = Trim(TxtSCard.Text)
            TxtSCard.Text = SCard.DecryptData(Trim(PrKID))
            PrKID = TxtSCard.Text
            TxtSCard.Text = Replace(SCard.ReadData(50, 20), Chr(255), "")
            stdNo = TxtSCard.Text
            TxtSCard.Text = SCard.DecryptData(Trim(stdNo))
            stdNo = TxtSCard.Text
            SCard.Disconnect()
            ' The decrypted card value is checked through MyWs.Login; any reply other than "OK" is
            ' shown and the application exits.
            PPCKey = MyWs.Login(PrKID, DsnName, UserName, Passw, LocalDataFile)
            If PPCKey <> "OK" Then MsgBox(PPCKey) : Application.Exit()

            ' The member code from the card becomes the party code, which GetCardData then uses
            ' for the name lookup.
            TxtPartyCode.Text = stdNo
        End If
    End Sub

    Private Sub GetCardData()
        ' Card reading runs only when enabled by IsCall_CheckCardPrcss_ and a non-zero Flag.
        If IsCall_CheckCardPrcss_ = False Or Flag = 0 Then Exit Sub
        SCard.SecurityCode = "<SMARTCARD_SECURITY_CODE>"
        SCard.SecCode = "<SMARTCARD_SEC_CODE>"
        ' Disconnecting before the prompt makes the reader connect again after the user confirms
        ' the card is in.
        SCard.Disconnect()
        MsgBox("Please Insert Card and press Ok", MsgBoxStyle.Information, "Card Insert")
        SCard.Connect()
        TmCard.Enabled = True
        TmCard.Interval = 100

        If SCard.IsCardInserted() = True Then

            GetFtype()
            CardProcess()
            TxtPartyName.Text = Get_MemberName(TxtPartyCode.Text, False, False, "Id Not Found!!!")
            ' With a card present, party code and name are locked so they stay as read from the
            ' card; without one they remain editable.
            TxtPartyName.ReadOnly = True
            TxtPartyCode.ReadOnly = True
        Else
            TxtPartyName.ReadOnly = False
            TxtPartyCode.ReadOnly = False
        End If
        ' Blank balance and total boxes are set to 0 first so the CDbl calls below do not fail on
        ' empty text.
        If TxtWAvailBal.Text = "" Then TxtWAvailBal.Text = 0

        If Val(TxtWAvailBal.Text) = 0 Then
            ChkBxWallet.Checked = False
        Else
            ChkBxWallet.Checked = True
        End If
        TxtWRemBal.Text = (CDbl(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text))
        If TxtTotalAmount.Text = "" Then TxtTotalAmount.Text = 0
        If CDbl(TxtTotalAmount.Text) > CDbl(TxtWAvailBal.Text) Then TxtWRemBal.Text = 0
        If TxtNetPayable.Text = "" Then TxtNetPayable.Text = 0
        ' Wallet pays the smaller of total and balance: total 300 with balance 500 pays 300 and
        ' leaves 200; total 700 pays 500 and leaves 0.
        If CDbl(TxtTotalAmount.Text) <= CDbl(TxtWAvailBal.Text) Then
            TxtWalletAmt.Text = Val(TxtTotalAmount.Text)
        Else
            TxtWalletAmt.Text = CDbl(TxtWAvailBal.Text)
        End If
        If CDbl(TxtWRemBal.Text) < 0 Then TxtWRemBal.Text = 0

        ' If no card is present now, the reader is connected again with the same security codes.
        If SCard.IsCardInserted() = False Then
            SCard.SecurityCode = "<SMARTCARD_SECURITY_CODE>"
            SCard.SecCode = "<SMARTCARD_SEC_CODE>"
            SCard.Connect()
        End If
    End Sub

    Private Sub BtnHoldBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHoldBill.Click
    End Sub

    Private Sub TxtRecvAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRecvAmt.TextChanged
        ' Change due is received minus net payable, rounded to 2 places, e.g. 500 received on
        ' 437.5 gives 62.5; shortfalls show 0.
        If Val(TxtRecvAmt.Text) > Val(TxtNetPayable.Text) Then
            LblRetToCust.Text = Math.Round(Val(TxtRecvAmt.Text) - Val(TxtNetPayable.Text), 2)
        Else
            LblRetToCust.Text = 0
        End If

    End Sub

    Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
        ' Enter moves to the next control, like Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

End Class
