' Runs the pay-mode panel of a billing form: it looks up a member's wallet balance, splits the
' bill total between the non-cash modes and cash, and keeps the pay-mode link label showing which
' modes carry an amount. One shared TextChanged handler recomputes cash as total minus every mode
' amount, caps the wallet amount at TxtWAvailBal and rebuilds Used_PayModePrefix. The wallet cap
' reads TxtWAvailBal, which GetMemberBalance fills. The link handlers show or hide the panel and
' move focus, and ReSet_Paymode clears the panel for the next bill.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports NewTexBoxControl
Imports System.Math

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Sums Amount over the member's M_CouponSalesDetail rows, leaving out rows with AType 'V', and
    ''' writes the total to TxtWAvailBal. For example, rows of 500, 250 and a 'V' row of 100 give
    ''' 750. It returns False with a message only when the shown balance is zero, so a negative sum
    ''' still returns True.
    ''' </summary>
    Private Function GetMemberBalance(ByVal IdNo As String) As Boolean
        Dim StkData As New DataSet()
        Dim cndGetItemStatus, MsgTitle As String

        cndGetItemStatus = " and AType<>'V'" : MsgTitle = "Wallet Balance not Available."

        ' The CASE turns the NULL sum of no matching rows into 0. Single quotes in IdNo are
        ' doubled so the id stays inside the SQL literal.
        Dim SelectQry As String = "Select Case When Sum(Amount)is Null then 0 else Sum(Amount) end as Amount from M_CouponSalesDetail " & _
                                  "Where FormNo='" & Replace(IdNo, "'", "''") & "' " & cndGetItemStatus

        MyWs.RetrData(StkData, "M_CouponSalesDetail", SelectQry, DsnName, UserName, Passw)

        ' If no row comes back, TxtWAvailBal keeps whatever value it already held, and the zero
        ' check below reads that value.
        If StkData.Tables("M_CouponSalesDetail").Rows.Count > 0 Then

            If IsDBNull(StkData.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")) = True Then
                TxtWAvailBal.Text = 0
            Else
                TxtWAvailBal.Text = StkData.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")
            End If
        End If
        If Val(TxtWAvailBal.Text) = 0 Then
            MsgBox(MsgTitle, MsgBoxStyle.Information, "Distributor Billing") : Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Hides the panel, then uses the same rule as LnkLblPayMode_LinkClicked. If any checked mode
    ''' has a positive amount, the label gets "..USED" and focus goes to the bank amount. Otherwise
    ''' focus goes to the delivery place.
    ''' </summary>
    Private Sub LnkLblHide_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHide.LinkClicked
        PnlPayMode.Visible = False
        If ((ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0) Or (ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0) Or (ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0) Or _
                (ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0) Or (ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0) Or (ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0) Or (ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0)) Then
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll() : TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll() : TxtDelvPlace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by all seven mode amount boxes. For example, a total of 1000 with bank 300 and wallet
    ''' 200 gives payments of 500 and cash of 500. Cash goes negative when the modes exceed the
    ''' total.
    ''' </summary>
    Private Sub TxtBankAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBankAmt.TextChanged, TxtChqAmt.TextChanged, TxtDDAmt.TextChanged, TxtCrDrAmt.TextChanged, TxtVoucherAmt.TextChanged, TxtWalletAmt.TextChanged, TxtCreditAmt.TextChanged
        Dim Payments As Double = 0

        Payments = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        TxtCashAmt.Text = Round(Val(TxtTotalAmount.Text) - Val(Payments), 2)
        TxtCashAmt.Text = Round(Val(TxtCashAmt.Text), 2)
        LblTotalPay.Text = Val(Payments)

        ' Lists the AccessibleName of each checked mode with a positive amount, in the order bank,
        ' cheque, DD, card, voucher, credit, wallet, with each name followed by a comma.
        Used_PayModePrefix = ""
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxBank.AccessibleName & ","
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxChq.AccessibleName & ","
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxDD.AccessibleName & ","
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxDrCrCard.AccessibleName & ","
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxVoucher.AccessibleName & ","
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then Used_PayModePrefix = Used_PayModePrefix + ChkBxCredit.AccessibleName & ","
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            Used_PayModePrefix = Used_PayModePrefix + ChkBxWallet.AccessibleName & ","
            ' Setting TxtWalletAmt.Text raises this handler again, so the nested run recomputes
            ' cash with the capped amount. For example, a balance of 750 and a typed 900 become
            ' 750, leaving a remaining balance of 0.
            If Val(TxtWalletAmt.Text) > Val(TxtWAvailBal.Text) Then TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
        End If
        If Used_PayModePrefix <> "" Then
            ' Drops the trailing comma before showing the list in the label.
            Used_PayModePrefix = Strings.Left(Used_PayModePrefix, Len(Used_PayModePrefix) - 1)
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED.." & "(" & Used_PayModePrefix & ")"
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
        End If
        ' With a zero or negative total, any overpaying box is silently reset to 0. That reset
        ' raises this handler again. The sender is used late-bound.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) <= 0 Then sender.text = 0
        ' With a positive total, an overpayment shows both figures and then zeroes and reselects
        ' the box just edited, so cash is recomputed from the remaining amounts.
        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) > 0 Then
            MsgBox("Warning :-" & vbNewLine & "Total Amount: " & Val(TxtTotalAmount.Text) & "." & vbNewLine & "Total Payment: " & Val(Payments) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            sender.text = 0 : sender.SelectAll() : sender.focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns "0" for any ProdId, since the Integer 0 is converted to the String return type.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim ItemTbl As New DataSet

        Return 0
    End Function

    ''' <summary>
    ''' Toggles the panel's visibility and then applies the same label and focus rule as
    ''' LnkLblHide_LinkClicked.
    ''' </summary>
    Private Sub LnkLblPayMode_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblPayMode.LinkClicked
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        Else
            PnlPayMode.Visible = True
        End If
        If (ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0) Or (ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0) Or (ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0) Or _
            (ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0) Or (ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0) Or (ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0) Or (ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0) Then
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll() : TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll() : TxtDelvPlace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each box is set True and then False, so every one changes state at least once even if it was
    ''' already unchecked. All of them end unchecked.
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
        ' Formatting to a date-only string and assigning it back to Value drops the time part of
        ' ServerDate.
        DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblTotalPay.Text = 0
        LnkLblPayMode.Text = LnkLblPayMode.Tag
        PnlPayMode.Visible = False
    End Sub

    Private Sub GridData_KeyPress(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridData.KeyPress
    End Sub

    ''' <summary>
    ''' Stores the active row and column in the form-level ActiveRw and ActiveCls. The tooltip is
    ''' set only when the product code cell is non-blank, and it reads the name from column 2.
    ''' </summary>
    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        ActiveRw = GridData.ActiveCell.Row : ActiveCls = GridData.ActiveCell.Col
        If Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) <> "" Then
            ToolTip1.SetToolTip(Sender, "Active Row Status:- " & vbNewLine & "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & _
                 vbNewLine & "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbNewLine & "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
        End If
    End Sub

    ''' <summary>
    ''' The STN field is usable only while the selected invoice type value is "S". For any other
    ''' type it is disabled and cleared each time it gets focus.
    ''' </summary>
    Private Sub TxtFormSTN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFormSTN.GotFocus
        If Trim(UCase(CmbInvoiceType.SelectedValue)) = "S" Then
            TxtFormSTN.Enabled = True
        Else
            TxtFormSTN.Enabled = False : TxtFormSTN.Text = ""
        End If
    End Sub
End Class
