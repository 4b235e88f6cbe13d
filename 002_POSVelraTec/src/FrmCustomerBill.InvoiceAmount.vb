' Computes the totals of a customer invoice form and checks the form before saving.
' Display_InvoiceAmount sums per-row grid values into total fields, rounds the invoice to a whole
' amount, then derives the cash amount, cash discount and net payable. Writing those text boxes
' can raise the TextChanged handlers here, which recompute the discount percentage and copy net
' payable into its label and the received amount, so the amount fields stay linked through events.
' Check_IsValidateForSave runs required-field and amount checks in a fixed order and stops at the
' first failure.
Imports BL
Imports System.Data.SqlClient
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub Display_InvoiceAmount()
        Dim TradeDiscountAmount, TotalIGSTAMT, TotCGSTAmt As Double
        Dim TotalGrossAmount As Double = 0
        Dim TotalAmount As Double = 0
        Dim Totalqty As Double = 0
        Dim Totalbv As Double = 0
        Dim TotalCommssn As Double = 0
        Dim Cash As Double
        Dim TotalCV As Double = 0
        Dim TotalRP As Double = 0
        Dim TotalPV As Double = 0
        Dim TotalFP As Double = 0
        Dim TotalVD As Double = 0
        Dim TotalTaxAmt As Double = 0
        Dim RowNo As Double
        ' Sums from row 1, so grid row 0 is never counted; columns are read by fixed index or by
        ' the ClmNo_ constants.
        For RowNo = 1 To GridData.Rows - 1
            Totalqty = Totalqty + GridData.Cell(RowNo, ClmNo_Qty).DoubleValue
            Totalbv = Totalbv + GridData.Cell(RowNo, 14).DoubleValue
            TotalCV = TotalCV + GridData.Cell(RowNo, 15).DoubleValue
            TotalPV = TotalPV + GridData.Cell(RowNo, 16).DoubleValue
            TotalRP = TotalRP + GridData.Cell(RowNo, 17).DoubleValue
            TotalFP = TotalFP + GridData.Cell(RowNo, 18).DoubleValue
            TotalVD = TotalVD + GridData.Cell(RowNo, 20).DoubleValue
            TradeDiscountAmount = TradeDiscountAmount + GridData.Cell(RowNo, 22).DoubleValue
            TotalCommssn = TotalCommssn + GridData.Cell(RowNo, 24).DoubleValue
            TotalGrossAmount = TotalGrossAmount + GridData.Cell(RowNo, 26).DoubleValue
            TotalTaxAmt = TotalTaxAmt + GridData.Cell(RowNo, 29).DoubleValue
            TotalAmount = TotalAmount + GridData.Cell(RowNo, 30).DoubleValue
            TotCGSTAmt = TotCGSTAmt + GridData.Cell(RowNo, ClmNo_CGSTAmt).DoubleValue
            TotalIGSTAMT = TotalIGSTAMT + GridData.Cell(RowNo, ClmNo_IGSTAmt).DoubleValue
        Next

        If ChkBxWallet.Checked = True Then
            ' The remaining wallet balance is only updated when the wallet amount does not exceed
            ' the available balance; otherwise the old value stays.
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            End If
        End If
        TxtTotalBV.Text = Val(Totalbv)
        TxtTotalCV.Text = Val(TotalCV)
        TxtTotalPV.Text = Val(TotalPV)
        TxtTotalRP.Text = Val(TotalRP)
        TxtTotalCommssn.Text = Val(TotalCommssn)
        TxtTotalFPoint.Text = Val(TotalFP)
        TxtTotalVDiscount.Text = Val(TotalVD)

        TxtTotalQty.Text = Val(Totalqty)
        TxtAmount.Text = Val(TotalGrossAmount)
        TxtTradeDisc.Text = Val(TradeDiscountAmount)
        TxtTotalCGSTAmt.Text = Val(TotCGSTAmt)
        TxtTotalIGSTAmt.Text = Val(TotalIGSTAMT)
        TxtTotalTaxAmt.Text = Val(TotalTaxAmt)
        ' The total is shown rounded to a whole amount, e.g. 1234.56 becomes 1235.
        TxtTotalAmount.Text = Math.Round(Val(TotalAmount), 0)
        ' Round-off is the whole amount minus the total at two decimals, e.g. 1235 - 1234.56 =
        ' 0.44, or 1234 - 1234.40 = -0.4.
        TxtRndOff.Text = Math.Round(Math.Round(Val(TotalAmount), 0) - Math.Round(Val(TotalAmount), 2), 2)

        ' The cash amount is the rounded total less whatever LblTotalPay already holds.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text)

        Cash = Val(TxtCashAmt.Text)
        ' The discount is a whole number, e.g. cash 1000 at 2.5 percent gives 25; setting it
        ' raises TxtCashDiscAmt_TextChanged.
        TxtCashDiscAmt.Text = Math.Round(Val(Cash) * Val(TxtCashDiscPer.Text) / 100, 0)
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        ' This second assignment is the one that stays, so net payable ends as cash amount minus
        ' cash discount.
        TxtNetPayable.Text = Val(TxtCashAmt.Text) - Val(TxtCashDiscAmt.Text)

    End Sub
    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCashDiscAmt.TextChanged
        ' CashDis_Status is non-empty only while this handler runs.
        CashDis_Status = "Start..."
        Dim Cashsub As Double
        If Val(TxtCashDiscAmt.Text) = 0 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If

        ' A discount above the rounded total is rejected and reset to 0.
        If Val(TxtCashDiscAmt.Text) > Val(TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
            TxtCashDiscAmt.Focus()
        Else
            Cashsub = Val(TxtCashAmt.Text)
            ' The percentage is recomputed from the entered amount against the cash amount, e.g.
            ' 25 on 1000 gives 2.5.
            TxtCashDiscPer.Text = Math.Round(Val(sender.text) * 100 / Val(Cashsub), 2)
            TxtCashDiscPer.Text = Val(TxtCashDiscPer.Text)
            TxtNetPayable.Text = Val(Cashsub) - Val(TxtCashDiscAmt.Text)
        End If
        CashDis_Status = ""
    End Sub
    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ' Shows the current barcode text as the combo's tooltip.
        Me.ToolTip1.SetToolTip(sender, sender.Text)
    End Sub
    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"
        Dim BalAmt As Double = 0
        ' The received amount is reset to the full net payable, so the balance returned to the
        ' customer starts at 0.
        TxtRecvAmt.Text = Val(TxtNetPayable.Text)
        BalAmt = Val(TxtNetPayable.Text) - Val(TxtRecvAmt.Text)
        If Val(BalAmt) < 0 Then BalAmt = 0
        LblRetToCust.Text = Val(BalAmt)
    End Sub

    Private Function Check_IsValidateForSave() As Boolean
        Dim ctl As Control
        ' Field names and messages are matched by position after splitting on ";", so both lists
        ' must keep the same order and count.
        Dim FieldNames As String = Me.TxtPartyName.Name & ";" & Me.TxtPartyCode.Name
        Dim FieldName() As String
        Dim ValidationString As String = "Enter Customer Name;Enter Customer"
        Dim ValidationStrings() As String
        If CBool(0 And If(CmbType.SelectedIndex = 0, 1, 0)) Then
            FieldNames = Me.TxtPartyName.Name & ";" & Me.TxtPartyCode.Name & ";" & Me.TxtRefName.Name & ";" & Me.TxtRefIDNo.Name
            ValidationString = "Enter Customer Name;Enter Customer;Enter Referral Name;Enter Referral ID"
        End If
        FieldName = FieldNames.Split(CChar(";"))
        ValidationStrings = ValidationString.Split(CChar(";"))
        ' Only controls directly inside PnlBorder are checked; the first blank required one gets
        ' the message and focus.
        For Each ctl In Me.PnlBorder.Controls
            For i = 0 To UBound(FieldName)
                If (ctl.Text = "" And ctl.Name = FieldName(i)) Then
                    MsgBox("Please " & ValidationStrings(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    ctl.Focus()
                    Return False
                End If
            Next
        Next
        ' Checks run in order and only the first failing one is reported; the stock check runs
        ' only when both amount checks pass.
        If Val(TxtRecvAmt.Text) < Val(TxtNetPayable.Text) Then
            MsgBox("Please Enter Receive Amount.", MsgBoxStyle.Exclamation, "Zero Receive Amt!!!")
            Return False
        ElseIf Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        ElseIf Check_MinStock() = False Then
            Return False
        End If
        Return True
    End Function
End Class
