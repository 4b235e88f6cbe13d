' Totals the invoice grid of the discount bill form, derives round-off, cash discount and net
' payable, and checks the bill before saving. Display_InvoiceAmount writes the totals into text
' boxes. Writing TxtCashDiscAmt and TxtNetPayable fires their TextChanged handlers, which
' recompute the discount percentage, net payable, payable label and received amount, so one call
' ripples through all of them. Check_IsValidateForSave reruns the totals first, so its checks see
' current grid values.
Imports System.Data.SqlClient
Imports BLL.ClsMain.LogPath
Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'Invoice Column Constant for Invoice Grid


#Region "Calculation Part.........."
    ''' <summary>
    ''' Rebuilds every summary box from scratch by summing grid rows, then derives rounded total,
    ''' round-off, cash amount, cash discount and net payable in that order, because each step reads
    ''' the text box written by the step before.
    ''' </summary>
    Public Sub Display_InvoiceAmount()
        Dim TotalQty As Double = 0
        Dim TotalTradeDisc As Double = 0
        Dim Amt As Double = 0
        Dim CashDiscAmt As Double = 0
        Dim TotalTaxAmt As Double = 0
        Dim InvAmount As Double = 0

        Dim tTotalBV As Double = 0
        Dim tTotalCV As Double = 0
        Dim tTotalPV As Double = 0
        Dim tTotalRP As Double = 0
        Dim tTotalCommssn As Double = 0
        Dim tTotalFPoint As Double = 0
        Dim tTotalVDiscount As Double = 0

        TotalTradeDisc = 0
        Amt = 0
        CashDiscAmt = 0
        TotalTaxAmt = 0
        InvAmount = 0

        tTotalBV = 0
        tTotalCV = 0
        tTotalPV = 0
        tTotalRP = 0
        tTotalCommssn = 0
        tTotalFPoint = 0
        tTotalVDiscount = 0

        Dim slNo As Double = 1
        ' Row 0 is skipped, so summing starts at row 1. The fixed column numbers tie each total to
        ' one grid column and must match the grid layout.
        For slNo = 1 To (GridData.Rows - 1)
            TotalQty = TotalQty + CDbl(GridData.Cell(slNo, ClmNo_Qty).DoubleValue)
            tTotalBV = tTotalBV + CDbl(GridData.Cell(slNo, 14).DoubleValue)
            tTotalCV = tTotalCV + CDbl(GridData.Cell(slNo, 15).DoubleValue)
            tTotalPV = tTotalPV + CDbl(GridData.Cell(slNo, 16).DoubleValue)
            tTotalRP = tTotalRP + CDbl(GridData.Cell(slNo, 17).DoubleValue)
            tTotalFPoint = tTotalFPoint + CDbl(GridData.Cell(slNo, 18).DoubleValue)
            tTotalVDiscount = tTotalVDiscount + CDbl(GridData.Cell(slNo, 20).DoubleValue)
            TotalTradeDisc = TotalTradeDisc + CDbl(GridData.Cell(slNo, 22).DoubleValue)
            tTotalCommssn = tTotalCommssn + CDbl(GridData.Cell(slNo, 24).DoubleValue)
            Amt = Amt + CDbl(GridData.Cell(slNo, 26).DoubleValue)
            TotalTaxAmt = TotalTaxAmt + CDbl(GridData.Cell(slNo, 29).DoubleValue)
            InvAmount = InvAmount + CDbl(GridData.Cell(slNo, 30).DoubleValue)
        Next

        ' The remaining wallet balance is only rewritten when the wallet amount fits the available
        ' balance; otherwise it keeps its previous value.
        If ChkBxWallet.Checked = True Then
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            End If
        End If

        TxtTotalBV.Text = Val(tTotalBV)
        TxtTotalCV.Text = Val(tTotalCV)
        TxtTotalPV.Text = Val(tTotalPV)
        TxtTotalRP.Text = Val(tTotalRP)
        TxtTotalCommssn.Text = Val(tTotalCommssn)
        TxtTotalFPoint.Text = Val(tTotalFPoint)
        TxtTotalVDiscount.Text = Val(tTotalVDiscount)

        TxtTotalQty.Text = Val(TotalQty)
        TxtAmount.Text = Val(Amt)
        TxtTradeDisc.Text = Val(TotalTradeDisc)
        TxtTotalTaxAmt.Text = Val(TotalTaxAmt)
        ' Math.Round uses banker's rounding by default, so a total of exactly 1234.5 becomes 1234,
        ' not 1235.
        TxtTotalAmount.Text = Math.Round(Val(InvAmount), 0)

        ' Round-off is the rounded total minus the total at two decimals. For example, 1234.567
        ' gives 1235 - 1234.57 = 0.43.
        Dim RndOff_Diff As Double = Math.Round(((Math.Round(CDbl(InvAmount), 0)) - (Math.Round(CDbl(InvAmount), 2))), 2)
        TxtRndOff.Text = RndOff_Diff

        ' The cash portion is the rounded total less what LblTotalPay already holds. For example,
        ' 1000 - 200 = 800.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text)


        Dim CashAmt As Double
        CashAmt = Val(TxtCashAmt.Text)
        ' For example, cash 800 at 5 percent gives a discount of 40 and a net payable of 960.
        ' Writing this box fires TxtCashDiscAmt_TextChanged.
        TxtCashDiscAmt.Text = Math.Round(Val(CashAmt) * Val(TxtCashDiscPer.Text) / 100, 0)
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)

    End Sub

    ''' <summary>
    ''' Works the percentage back from a typed or computed discount amount, keeping the amount no
    ''' larger than the total. CashDis_Status is set while the handler runs.
    ''' </summary>
    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.TextChanged
        CashDis_Status = "Start..."
        ' Val returns 0 for blank or non-numeric text, so such input is replaced by 0.
        If Val(TxtCashDiscAmt.Text) = 0 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If
        ' Resetting the text to 0 here raises this handler again with the new value.
        If Val(TxtCashDiscAmt.Text) > Val(TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Incorrect!!!")
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
            TxtCashDiscAmt.Focus()
        Else
            Dim CashAmt As Double
            CashAmt = Val(TxtCashAmt.Text)

            ' The percentage is measured against the cash amount, not the total. For example, 40 *
            ' 100 / 800 = 5.
            TxtCashDiscPer.Text = Math.Round((Val(sender.text) * 100 / Val(CashAmt)), 2)
            TxtCashDiscPer.Text = Val(TxtCashDiscPer.Text)

            TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        End If
        CashDis_Status = ""
    End Sub
#End Region

    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    ''' <summary>
    ''' The label shows "0.00" for a zero payable. The received amount defaults to the net payable,
    ''' and change due is clamped so it is never shown as negative.
    ''' </summary>
    Private Sub TxtNetPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"
        Dim Temp_LblRetToCust As Double = 0

        TxtRecvAmt.Text = Val(TxtNetPayable.Text)

        Temp_LblRetToCust = Val(TxtNetPayable.Text) - Val(TxtRecvAmt.Text)
        If Val(Temp_LblRetToCust) < 0 Then Temp_LblRetToCust = 0
        LblRetToCust.Text = Val(Temp_LblRetToCust)
    End Sub

#Region "TO SAVE THE TRANSACTION ........."
    ''' <summary>
    ''' Returns False at the first failed check, after showing its message. Names in MandCtrl pair
    ''' by position with the prompts in strmand.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean

        Dim MandCtrl As String = TxtPartyName.Name + ";" + TxtPartyCode.Name

        Dim MandCtrlArr() As String
        Dim MandtoryArr() As String
        Dim strmand As String = "Enter Name;Enter ID No."
        Display_InvoiceAmount()

        MandCtrlArr = MandCtrl.Split(CChar(";"))
        MandtoryArr = strmand.Split(CChar(";"))

        Dim ctrl As Control
        ' Only direct children of PnlBorder are scanned, so a mandatory control is checked only if
        ' it sits in that panel.
        For Each ctrl In PnlBorder.Controls
            For i = 0 To UBound(MandCtrlArr)
                If ctrl.Text = "" And ctrl.Name = MandCtrlArr(i) Then
                    MsgBox("Please " & MandtoryArr(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    ctrl.Focus()
                    Check_IsValidateForSave = False
                    Exit Function
                End If
            Next
        Next

        ' Runs before the positive-amount check, so a zero bill with zero received passes this and
        ' fails the next one.
        If CDbl(Val(TxtRecvAmt.Text)) < CDbl(Val(TxtNetPayable.Text)) Then
            MsgBox("Please Enter Receive Amount.", MsgBoxStyle.Exclamation, "Zero Receive Amt!!!")
            Return False
        End If

        If CDbl(Val(TxtNetPayable.Text)) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        End If


        ' Saving also requires the voucher checkbox to be ticked.
        If ChkBxVoucher.Checked = False Then
            MsgBox("No Voucher/Coupon Found For Redemption." & vbCrLf & "Please Check Voucher/Coupon Balance.", MsgBoxStyle.Critical, "Not Found!!")
            Return False
        End If

        Return True

    End Function
#End Region

End Class
