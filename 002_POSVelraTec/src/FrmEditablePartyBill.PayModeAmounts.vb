' Manages the split of a party bill's payment across non-cash modes, along with a few small grid
' and field handlers. Whenever any non-cash amount box changes, the cash amount is recomputed as
' the bill total minus their sum, and the names of the modes in use are collected into
' Used_PayModePrefix and shown on the pay-mode link. The two link handlers show or hide the
' pay-mode panel and send focus to the bank amount or the delivery place. ReSet_Paymode clears the
' modes and hides the panel. The grid handler records the active cell and shows a tooltip for the
' current row.
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub LnkLblHide_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHide.LinkClicked

        PnlPayMode.Visible = False

        ' VB's And binds tighter than Or, so each mode counts only when its box is checked and its
        ' own amount is above zero.
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Or ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Or ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Or ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Or ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Or ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Or ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll()
            TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll()
            TxtDelvPlace.Focus()
        End If
    End Sub

    Private Sub TxtBankAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBankAmt.TextChanged, TxtChqAmt.TextChanged, TxtCrDrAmt.TextChanged, TxtDDAmt.TextChanged, TxtVoucherAmt.TextChanged, TxtWalletAmt.TextChanged, TxtCreditAmt.TextChanged
        Dim TotalPayment As Double = 0

        ' Val turns blank or non-numeric text into 0, so an empty box adds nothing.
        TotalPayment = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)

        ' Example: a total of 1000 with bank 300 and cheque 200.5 gives cash 499.5.
        TxtCashAmt.Text = Math.Round(Val(TxtTotalAmount.Text) - Val(TotalPayment), 2)

        TxtCashAmt.Text = Math.Round(Val(TxtCashAmt.Text), 2)

        LblTotalPay.Text = Val(TotalPayment)

        ' The list is rebuilt from empty on every change, in the order bank, cheque, DD, card,
        ' voucher, credit, wallet. A mode is named only when it is checked and its amount is above
        ' zero.
        Used_PayModePrefix = ""
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxBank.AccessibleName & ","
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxChq.AccessibleName & ","
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxDD.AccessibleName & ","
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxDrCrCard.AccessibleName & ","
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxVoucher.AccessibleName & ","
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxCredit.AccessibleName & ","
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix & ChkBxWallet.AccessibleName & ","

        If Used_PayModePrefix <> "" Then
            ' Drops the trailing comma, so two used modes "A,B," become "A,B" inside the
            ' "..USED..(...)" suffix.
            Used_PayModePrefix = Microsoft.VisualBasic.Left(Used_PayModePrefix, Len(Used_PayModePrefix) - 1)
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED..(" & Used_PayModePrefix & ")"
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
        End If

        ' Zeroing the edited box raises TextChanged again, unless the box already reads 0. Cash
        ' and the mode list are therefore recomputed.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) <= 0 Then sender.text = 0
        ' Example: a total of 500 with payments of 600 gives cash -100. The warning names both
        ' figures, and the box that was just edited is set back to 0.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) > 0 Then
            MsgBox("Warning :-" & vbCrLf & "Total Amount: " & Val(TxtTotalAmount.Text) & "." & vbCrLf & "Total Payment: " & Val(TotalPayment) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            sender.Text = 0
            sender.SelectAll()
            sender.focus()
        End If
    End Sub

    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim Ds As New DataSet()
        Return 0
    End Function
    ''' <summary>
    ''' Opens the panel if it is hidden and closes it if it is shown. It then applies the same label
    ''' and focus rule as the hide link.
    ''' </summary>
    Private Sub LnkLblPayMode_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblPayMode.LinkClicked
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        Else
            PnlPayMode.Visible = True
        End If

        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Or ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Or ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Or ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Or ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Or ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Or ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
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
    ''' Setting each box to True before False makes the change to False a real change. Because of
    ''' this, CheckedChanged is raised for every box, even one that was already clear.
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
        ' The server date is formatted with only day, month and year before being assigned, so
        ' each picker gets that date at midnight.
        DTPChq.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
        LblTotalPay.Text = 0


        LnkLblPayMode.Text = LnkLblPayMode.Tag
        PnlPayMode.Visible = False
    End Sub

    Private Sub GridData_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridData.KeyPress
    End Sub


    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        ' The active row and column are stored in form fields for use elsewhere in the class.
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ' The tooltip is set only for rows whose product id cell is not blank. Blank rows keep
        ' whatever tooltip was last set.
        If Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) <> "" Then
            ToolTip1.SetToolTip(Sender, "Active Row Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbCrLf & "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbCrLf & "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
        End If
    End Sub

    Private Sub TxtFormSTN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFormSTN.GotFocus
        ' The field stays editable only when the selected invoice type value is "S". For any other
        ' type it is disabled and its text is cleared.
        If Trim(UCase(CmbInvoiceType.SelectedValue)) = "S" Then
            TxtFormSTN.Enabled = True
        Else
            TxtFormSTN.Enabled = False

            TxtFormSTN.Text = ""
        End If
    End Sub


End Class
