' Holds the customer bill form's handlers for split payments, party lookup and smart-card reading.
' The amount boxes share one TextChanged handler that recalculates the cash balance, clamps the
' wallet amount and rebuilds the pay-mode link text each time any amount changes. Form-level
' fields (Used_PayModePrefix, ActiveRw, ActiveCls, IsCall_CheckCardPrcss_) carry state between
' handlers. GetCardData must find IsCall_CheckCardPrcss_ set and Flag nonzero before it reads a
' card; ReSet_Paymode clears that flag along with the pay-mode boxes.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security
Imports System.Security.Cryptography
Imports BisplSobmSCard
Imports DevComponents.DotNetBar
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Closes the pay-mode panel. If any ticked mode has a positive amount, it marks the link as
    ''' used and focuses the bank amount; otherwise it restores the plain caption and moves on to
    ''' the delivery place.
    ''' </summary>
    Private Sub LnkLblHide_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHide.LinkClicked
        PnlPayMode.Visible = False
        ' A mode counts only when its box is ticked and its amount is positive, so an amount typed
        ' under an unticked box is ignored here.
        If (ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0) _
                Or (ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0) _
                Or (ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0) _
                Or (ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0) _
                Or (ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0) _
                Or (ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0) _
                Or (ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0) Then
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
    ''' One handler serves all seven non-cash amount boxes. Cash is whatever part of the total they
    ''' leave uncovered. For example, a total of 1000 with bank 300 and card 200 gives cash 500 and
    ''' a total paid of 500.
    ''' </summary>
    Private Sub TxtBankAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBankAmt.TextChanged, TxtChqAmt.TextChanged, TxtDDAmt.TextChanged, TxtCrDrAmt.TextChanged, TxtVoucherAmt.TextChanged, TxtWalletAmt.TextChanged, TxtCreditAmt.TextChanged

        Dim LineExtraDisc As Double = 0
        ' Despite its name, LineExtraDisc holds the sum of the non-cash payments, not a discount.
        LineExtraDisc = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        TxtCashAmt.Text = Math.Round(Val(TxtTotalAmount.Text) - Val(LineExtraDisc), 2)
        TxtCashAmt.Text = Math.Round(Val(TxtCashAmt.Text), 2)
        LblTotalPay.Text = Val(LineExtraDisc)

        ' The prefix is rebuilt from scratch on every edit, so it lists only the modes that
        ' currently qualify.
        Used_PayModePrefix = ""

        If ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxBank.AccessibleName & ","
        End If
        If ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxChq.AccessibleName & ","
        End If
        If ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxDD.AccessibleName & ","
        End If
        If ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxDrCrCard.AccessibleName & ","
        End If
        If ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxVoucher.AccessibleName & ","
        End If
        If ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxWallet.AccessibleName & ","
            ' Assigning the capped value raises TextChanged again, so the whole calculation reruns
            ' with the wallet amount equal to the available balance.
            If Val(TxtWalletAmt.Text) > Val(TxtWAvailBal.Text) Then
                TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
            End If
            ' After the cap the amount never exceeds the balance. For example, a balance of 500
            ' with a wallet amount of 120 leaves 380.
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            End If
        End If

        If ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix & ChkBxCredit.AccessibleName & ","
        End If

        If Used_PayModePrefix <> "" Then
            ' Drops the trailing comma, so "A,B," becomes "A,B" and the link reads
            ' Tag..USED..(A,B).
            Used_PayModePrefix = Strings.Left(Used_PayModePrefix, Len(Used_PayModePrefix) - 1)
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED..(" & Used_PayModePrefix & ")"
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
        End If

        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) <= 0 Then
            ' With no positive total, an overpayment zeroes the box that was just edited. That
            ' assignment runs this handler again, so cash is worked out afresh.
            sender.text = 0
        End If

        ' With a positive total, an overpayment is warned of before the edited box is zeroed.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) > 0 Then
            ' After the warning the edited box is zeroed, which reruns this handler and restores a
            ' non-negative cash amount.
            MsgBox("Warning :-" & vbCrLf & "Total Amount: " & Val(TxtTotalAmount.Text) & "." & vbCrLf & "Total Payment: " & Val(LineExtraDisc) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the extra discount for a product in the party's group. The group id is passed
    ''' through Val and single quotes in ProdId are doubled. Only the first matching row is read,
    ''' and when there is no row the result is "0".
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim ChkExtraTbl As New DataSet
        Dim RtnVal As String = 0

        Dim SelectCmd As String
        SelectCmd = "Select ExtraDiscount From M_ExtraDiscount Where GroupId='" & Val(TxtPartyGroupId.Text) & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(ChkExtraTbl, "M_ExtraDiscount", SelectCmd, DsnName, UserName, Passw)

        If ChkExtraTbl.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            RtnVal = ChkExtraTbl.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        End If

        Return RtnVal
    End Function

    ''' <summary>
    ''' Toggles the pay-mode panel, then applies the same used/unused caption and focus rule as
    ''' LnkLblHide.
    ''' </summary>
    Private Sub LnkLblPayMode_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblPayMode.LinkClicked
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        Else
            PnlPayMode.Visible = True

        End If

        If ChkBxBank.Checked And Val(TxtBankAmt.Text) > 0 _
               Or (ChkBxChq.Checked And Val(TxtChqAmt.Text) > 0) _
               Or (ChkBxDD.Checked And Val(TxtDDAmt.Text) > 0) _
               Or (ChkBxDrCrCard.Checked And Val(TxtCrDrAmt.Text) > 0) _
               Or (ChkBxVoucher.Checked And Val(TxtVoucherAmt.Text) > 0) _
               Or (ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0) _
               Or (ChkBxCredit.Checked And Val(TxtCreditAmt.Text) > 0) Then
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
    ''' Clears every pay-mode selection, resets the cheque and DD dates to the server date, hides
    ''' the panel and turns off the card-read flag that GetCardData checks.
    ''' </summary>
    Private Sub ReSet_Paymode()
        ' Each box is ticked before being cleared, so that setting it to False is always a real
        ' change and raises CheckedChanged even for a box that was already clear.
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
        DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")

        LblTotalPay.Text = 0

        LnkLblPayMode.Text = LnkLblPayMode.Tag

        PnlPayMode.Visible = False

        IsCall_CheckCardPrcss_ = False
    End Sub

    ''' <summary>
    ''' Leaving the barcode box hides the pay-mode panel so it does not cover the item entry.
    ''' </summary>
    Private Sub TxtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.LostFocus
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the active grid cell in form-level fields for other handlers. For rows with a product
    ''' code, it shows a tooltip with the code, the name from column 2 and the quantity.
    ''' </summary>
    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col


        If Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) <> "" Then
            ToolTip1.SetToolTip(Sender, "Active Row Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbCrLf & "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbCrLf & "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
        End If
    End Sub

    ''' <summary>
    ''' For customer type 1 the code is looked up as a member id, and an unknown id clears the code.
    ''' For type 0 the typed text is copied in as the party name.
    ''' </summary>
    Private Sub TxtPartyCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyCode.LostFocus

        Dim AcCode As String
        AcCode = sender.text

        If Trim(AcCode) <> "" Then
            If CmbType.SelectedIndex = 1 Then

                TxtPartyName.Text = Get_MemberName(sender.text, False, False, "Id Not Found!!!")
                If TxtPartyName.Text = "" Then
                    TxtPartyCode.Text = ""
                End If
            ElseIf CmbType.SelectedIndex = 0 Then
                TxtPartyName.Text = TxtPartyCode.Text
            End If
        End If
    End Sub

    Private Sub GetFtype()
    End Sub

    ''' <summary>
    ''' Reads the inserted smart card. TxtSCard is hidden and serves only as a scratch buffer
    ''' between reads. After the PIN check, a short numeric field is read and reduced by 15 to give
    ''' the card key. Two fields are then read and decrypted with that key: the first is passed to
    ''' MyWs.Login, and the second becomes the party code.
    ''' </summary>
    Private Sub CardProcess()
        Dim Pass_1 As String
        Dim Pass_2 As String
        Dim Pass_3 As String
        Dim cPass As String
        Dim kPs As String
        Dim Temp_1 As String

        TxtSCard.Visible = False
        SCard.SecurityCode = "SCARD_SECURITY_CODE"
        SCard.SecCode = "SCARD_SEC_CODE"
        SCard.PinNo = "SCARD_PIN_NO"
        SCard.Connect()
        If SCard.PinVerify() = False Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
        Else
            ' Bytes of value 255 are stripped from every read before it is used.
            TxtSCard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")
            Temp_1 = TxtSCard.Text
            Temp_1 = Chr(Val(Trim(Temp_1)) - 15)
            SCard.Key = Asc(Temp_1)
            kPs = Temp_1
            TxtSCard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
            Pass_1 = Trim(TxtSCard.Text)
            TxtSCard.Text = SCard.DecryptData(Trim(Pass_1))
            Pass_1 = TxtSCard.Text

            TxtSCard.Text = Replace(SCard.ReadData(50, 20), Chr(255), "")
            Pass_3 = TxtSCard.Text
            TxtSCard.Text = SCard.DecryptData(Trim(Pass_3))
            Pass_3 = TxtSCard.Text


            ' The card is disconnected before the login call. A result other than "OK" is shown
            ' and the application exits.
            SCard.Disconnect()
            cPass = MyWs.Login(Pass_1, DsnName, UserName, Passw, Pass_2)
            If cPass <> "OK" Then
                MsgBox(cPass)
                Application.Exit()
            End If
            TxtPartyCode.Text = Pass_3
        End If
    End Sub

    ''' <summary>
    ''' Runs only when IsCall_CheckCardPrcss_ is set and Flag is nonzero. The reader is
    ''' disconnected, the user is prompted, and it is reconnected before the card check. A card that
    ''' is read locks the party fields. In either case the wallet fields are then set up from the
    ''' available balance.
    ''' </summary>
    Private Sub GetCardData()
        If (IsCall_CheckCardPrcss_ = False Or Flag = 0) Then Exit Sub
        SCard.SecurityCode = "SCARD_SECURITY_CODE"
        SCard.SecCode = "SCARD_SEC_CODE"
        SCard.Disconnect()
        MsgBox("Please Insert Card and press Ok", MsgBoxStyle.Information, "Card Insert")
        SCard.Connect()
        TmCard.Enabled = True
        TmCard.Interval = 100

        If (SCard.IsCardInserted()) Then
            GetFtype()
            CardProcess()

            Get_MemberName(TxtPartyCode.Text, False, False, "Id Not Found!!!")

            TxtPartyName.ReadOnly = True
            TxtPartyCode.ReadOnly = True
        Else
            TxtPartyName.ReadOnly = False
            TxtPartyCode.ReadOnly = False
        End If
        If TxtWAvailBal.Text = "" Then TxtWAvailBal.Text = 0
        ' The wallet box is ticked only when there is a balance, which lets the shared amount
        ' handler count and clamp the wallet amount.
        If Val(TxtWAvailBal.Text) = 0 Then
            ChkBxWallet.Checked = False
        Else
            ChkBxWallet.Checked = True
        End If
        TxtWRemBal.Text = TxtWAvailBal.Text - Val(TxtWalletAmt.Text)
        If TxtTotalAmount.Text = "" Then TxtTotalAmount.Text = 0
        If CDbl(TxtTotalAmount.Text) > CDbl(TxtWAvailBal.Text) Then TxtWRemBal.Text = 0
        If TxtNetPayable.Text = "" Then TxtNetPayable.Text = 0
        ' The wallet amount becomes the smaller of total and balance. A total of 800 with a
        ' balance of 500 gives 500 and leaves 0. A total of 300 gives 300, and the amount handler
        ' this assignment triggers then sets the remainder to 200.
        If CDbl(TxtTotalAmount.Text) <= CDbl(TxtWAvailBal.Text) Then
            TxtWalletAmt.Text = Val(TxtTotalAmount.Text)
        Else
            TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
        End If
        If TxtWRemBal.Text < 0 Then TxtWRemBal.Text = 0
        ' Reconnects when no card is present, so the reader is left connected for the next
        ' attempt.
        If (Not SCard.IsCardInserted()) Then
            SCard.SecurityCode = "SCARD_SECURITY_CODE"
            SCard.SecCode = "SCARD_SEC_CODE"
            SCard.Connect()
        End If
    End Sub


    Private Sub Fill_CustomerTypeCombo()
        With CmbType
            .Items.Add("New")
        End With
    End Sub

    Private Sub CmbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyDown

    End Sub

    ''' <summary>
    ''' Reapplies the customer-type layout and copies the selected state's value into the party
    ''' state code.
    ''' </summary>
    Private Sub CmbType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.LostFocus
        Call Set_CustomerTypeStatus()
        TxtPartyStateCode.Text = CmbState.SelectedValue
    End Sub

    Private Sub TxtRefIDNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefIDNo.LostFocus
        Dim AcCode As String
        Dim ChkRefId As Boolean = False
        If ChkRefId = False Then Exit Sub
        AcCode = sender.text

        If Trim(AcCode) <> "" And CmbType.SelectedIndex = 0 Then
            TxtRefName.Text = Get_MemberName(sender.text, False, False, "Id Not Found!!!")
            If TxtRefName.Text = "" Then
                TxtRefIDNo.Text = ""
                TxtRefIDNo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends focus back to the party code while it is blank, so a DC number is not entered before a
    ''' party.
    ''' </summary>
    Private Sub TxtDCNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDCNo.GotFocus
        If TxtPartyCode.Text = "" Then
            TxtPartyCode.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets the reference id and name fields and the party caption on each call. Customer type 0
    ''' switches the caption to "Enter Name:". Focus then goes to the party code.
    ''' </summary>
    Private Sub Set_CustomerTypeStatus()
        Dim IsEnable As Boolean = False
        Dim MxSize As Short = 111

        LblPartyNm.Text = "ID No.:"
        TxtRefIDNo.BackColor = Color.WhiteSmoke
        TxtRefIDNo.Text = ""
        TxtRefName.Text = ""
        If CmbType.SelectedIndex = 0 Then
            If IsEnable = True Then
                IsEnable = True
                TxtRefIDNo.BackColor = Color.White
            End If
            MxSize = 141
            LblPartyNm.Text = "Enter Name:"
        End If
        LblRefId.Enabled = IsEnable
        TxtRefIDNo.Enabled = IsEnable
        LblRefName.Enabled = IsEnable
        TxtPartyCode.Focus()
    End Sub
End Class
