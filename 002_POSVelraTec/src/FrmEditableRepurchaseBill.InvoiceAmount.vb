' Works out the bill totals for the repurchase invoice form and checks the form before saving.
' Display_InvoiceAmount adds up the grid columns and fills the total boxes. Each box it writes can
' fire a TextChanged handler here. Writing TxtCashDiscAmt works the discount percentage back out,
' and writing TxtNetPayable copies the net figure into the payable label and the received amount.
' Check_IsValidateForSave first calls Display_InvoiceAmount so that its checks run on fresh
' totals.
Imports DevComponents.DotNetBar
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Works out tax on the amount after discount, rounded to two places, then adds that amount
    ''' back in, so 200 at 18 percent gives 36 tax and 236 total.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        TxtTaxAmt.Text = Math.Round((Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text) / 100), 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text), 2)
    End Sub

    ''' <summary>
    ''' Rebuilds every total from the grid rows and the payment boxes. Val turns any blank or
    ''' non-numeric text into 0, so empty boxes count as zero.
    ''' </summary>
    Public Sub Display_InvoiceAmount()
        Dim TotalAmt, CashAmt, CashDiscAmt, TaxAmt As Double
        Dim TotalQty As Double
        Dim VProd_Discount_Grand As Double

        Dim TotalVProdAmt As Double

        Dim TotalAmount As Double
        Dim TotalTaxAmt As Double
        Dim TotalTradeDisc As Double
        Dim TotalBV As Double 'Business Volume
        Dim TotalCV As Double 'Credit Volume
        Dim TotalPV As Double 'Purchase Volume
        Dim TotalRP As Double 'Repurchase Volume
        Dim TotalCmssn As Double 'Commission
        Dim TotalFPoint As Double 'Freedom Point
        Dim TotalVDisc As Double 'Voucher Discount
        Dim TotalCGSTAmt As Double
        Dim TotalIGSTAmt As Double
        TotalQty = 0 : TotalAmt = 0 : TotalTradeDisc = 0 : TotalAmount = 0 : TotalTaxAmt = 0 : TotalVProdAmt = 0
        CashAmt = 0 : CashDiscAmt = 0 : TaxAmt = 0
        TotalBV_ = 0
        TotalBV = 0 : TotalCV = 0 : TotalPV = 0 : TotalRP = 0 : TotalCmssn = 0 : TotalFPoint = 0 : TotalVDisc = 0
        TotalCGSTAmt = 0 : TotalIGSTAmt = 0
        VProd_Discount_Grand = 0

        ' Row 0 is skipped and summing starts at row 1. Most sums read fixed column numbers, so
        ' moving a grid column changes what these totals add up.
        For RowNo As Double = 1 To (GridData.Rows - 1)

            TotalQty = TotalQty + GridData.Cell(RowNo, ClmNo_Qty).DoubleValue
            TotalBV_ = TotalBV_ + GridData.Cell(RowNo, 14).DoubleValue
            TotalCV = TotalCV + GridData.Cell(RowNo, 15).DoubleValue
            TotalPV = TotalPV + GridData.Cell(RowNo, 16).DoubleValue
            TotalRP = TotalRP + GridData.Cell(RowNo, 17).DoubleValue
            TotalCmssn = TotalCmssn + GridData.Cell(RowNo, 18).DoubleValue
            TotalFPoint = TotalFPoint + GridData.Cell(RowNo, 20).DoubleValue
            TotalTradeDisc = TotalTradeDisc + GridData.Cell(RowNo, 22).DoubleValue
            TotalVDisc = TotalVDisc + GridData.Cell(RowNo, 24).DoubleValue
            TotalAmt = TotalAmt + GridData.Cell(RowNo, 26).DoubleValue
            TaxAmt = TaxAmt + GridData.Cell(RowNo, 29).DoubleValue
            TotalAmount = TotalAmount + GridData.Cell(RowNo, 30).DoubleValue

            ' Only rows flagged Y, in any case and with any surrounding spaces, add their line
            ' total to the voucher-product amount.
            If Trim(UCase(GridData.Cell(RowNo, ClmNo_IsVoucherProd).Text)) = "Y" Then
                TotalVProdAmt = TotalVProdAmt + GridData.Cell(RowNo, 30).DoubleValue
            End If

            TotalCGSTAmt = TotalCGSTAmt + GridData.Cell(RowNo, ClmNo_CGSTAmt).DoubleValue
            TotalIGSTAmt = TotalIGSTAmt + GridData.Cell(RowNo, ClmNo_IGSTAmt).DoubleValue

        Next

        If ChkBxWallet.Checked = True Then
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            End If
        End If

        ' The coupon, EPP and CB amounts come off the summed BV, and a negative result is clamped
        ' to 0. For example, 500 less 200, 100 and 300 gives -100, which is shown as 0.
        TxtTotalBV.Text = Val(TotalBV_) - (Val(TxtCouponAmt.Text) + Val(TxtEPPAmt.Text) + Val(TxtCBAmt.Text))

        If Val(TxtTotalBV.Text) < 0 Then
            TxtTotalBV.Text = 0
        End If

        TxtTotalCV.Text = Val(TotalCV)
        TxtTotalPV.Text = Val(TotalPV)
        TxtTotalRP.Text = Val(TotalRP)
        TxtTotalCommssn.Text = Val(TotalVDisc)
        TxtTotalFPoint.Text = Val(TotalCmssn)
        TxtTotalVDiscount.Text = Val(TotalFPoint)
        TxtTotalQty.Text = Val(TotalQty)
        TxtAmount.Text = Val(TotalAmt)
        TxtTradeDisc.Text = Val(TotalTradeDisc)
        TxtTotalCGSTAmt.Text = Val(TotalCGSTAmt)
        TxtTotalIGSTAmt.Text = Val(TotalIGSTAmt)
        TxtTotalTaxAmt.Text = Val(TaxAmt)

        ' The total is rounded to whole units and the round-off is the rounded figure less the
        ' exact one, so 1234.56 shows as 1235 with a round-off of 0.44.
        TxtTotalAmount.Text = Math.Round(Val(TotalAmount), 0)
        TxtRndOff.Text = Math.Round(Math.Round(Val(TotalAmount), 0) - Math.Round(Val(TotalAmount), 2), 2)

        ' When the amount already paid is more than the new total, the deleting flag is raised
        ' before the cash amount turns negative.
        If Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text) < 0 Then
            Is_ProductDeleting = True
        End If

        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text)

        CashAmt = Val(TxtCashAmt.Text)

        ' The cash discount is rounded to whole units, so 5 percent of 600 is 30. Writing it fires
        ' TxtCashDiscAmt_TextChanged, which works the percentage back out again.
        TxtCashDiscAmt.Text = Math.Round((Val(CashAmt) * Val(TxtCashDiscPer.Text) / 100), 0)
        ' Net payable is based on the full total, not on the cash amount. Writing it fires
        ' TxtNetPayable_TextChanged.
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)

        TxtTotalVProdAmt.Text = Val(TotalVProdAmt)

    End Sub

    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.TextChanged
        ' CashDis_Status stays set while this handler runs. Writing TxtCashDiscAmt inside it fires
        ' the handler again.
        CashDis_Status = "Start..."
        Dim CashAmt As Double
        ' A zero or non-numeric entry is replaced with 0 and selected, so the next keystroke
        ' overwrites it.
        If Val(TxtCashDiscAmt.Text) = 0 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If
        ' The cap is the rounded total, not the cash amount. Any amount above it is reset to 0 and
        ' the box gets the focus back.
        If Val(TxtCashDiscAmt.Text) > Val(TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
            TxtCashDiscAmt.Focus()
        Else
            CashAmt = Val(TxtCashAmt.Text)
            ' The percentage is worked back from the amount over the cash amount, so 30 on 600
            ' gives 5.
            TxtCashDiscPer.Text = Math.Round(Val(sender.text) * 100 / Val(CashAmt), 2)
            ' Passing the rounded percentage through Val again stores it as a plain number.
            TxtCashDiscPer.Text = Val(TxtCashDiscPer.Text)
            TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        End If
        CashDis_Status = ""
    End Sub
    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ' The tooltip shows the selected barcode text in full.
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        If Val(LblNetPayable.Text) = 0 Then
            LblNetPayable.Text = "0.00"
        End If

        Dim RetAmt As Double 'Return Amount To Customer
        RetAmt = 0
        ' The received amount is set to the net payable, so the return-to-customer amount comes
        ' out as 0 here. Any negative difference is also clamped to 0.
        TxtRecvAmt.Text = Val(TxtNetPayable.Text)
        RetAmt = (Val(TxtNetPayable.Text) - Val(TxtRecvAmt.Text))
        If Val(RetAmt) < 0 Then
            RetAmt = 0
        End If
        LblRetToCust.Text = Val(RetAmt)
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failing check shows a message and exits,
    ''' which leaves the default result of False.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean

        Dim aryTextBox() As String
        Dim lstControl As Control
        Dim lst_aryTextBox() As String
        Dim Search As String
        Dim Replace As String
        ' The control names and the prompt phrases are split into two parallel arrays, so index i
        ' pairs each name with its message. Both lists must keep the same order.
        Search = TxtPartyName.Name + ";" + TxtPartyCode.Name
        Replace = "Enter Name;Enter ID No."
        aryTextBox = Search.Split(";")
        lst_aryTextBox = Replace.Split(";")
        Call Display_InvoiceAmount()
        For Each lstControl In PnlBorder.Controls
            For i = 0 To UBound(aryTextBox)
                If lstControl.Text = "" And lstControl.Name = aryTextBox(i) Then
                    MsgBox("Please " + lst_aryTextBox(i) + ".", MsgBoxStyle.Critical, "...Blank Record")
                    ' A blank party name sends the focus to the party code box rather than the
                    ' name box.
                    If LCase(lstControl.Name) = "txtpartyname" Then
                        TxtPartyCode.Focus()
                    Else
                        lstControl.Focus()
                    End If
                    Exit Function
                End If
            Next
        Next

        If Val(TxtRecvAmt.Text) < Val(TxtNetPayable.Text) Then
            MsgBox("Please Enter Receive Amount.", MsgBoxStyle.Exclamation, "Zero Receive Amt!!!")
            Exit Function
        End If

        If Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Exit Function
        End If

        If Trim(TxtBillNo.Text) = "" Then
            MsgBox("Please Enter Bill No.", MsgBoxStyle.Critical, "Blank!!")
            TxtBillNo.Focus()
            Exit Function
        End If

        ' The minimum bill for EPP is enforced only when a positive minimum is configured and the
        ' EPP box is ticked.
        If Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP) > 0 And Val(TxtTotalAmount.Text) < Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP) And ChkBxUseEPP.Checked = True Then
            MsgBox(MinBillAmtMsg + CStr(Val(ModuleFun.RepurchBill_MinBillAmt_ForEPP)) & "/-.", MsgBoxStyle.Critical, "Min. Amount!!")
            Exit Function
        End If

        Return True
    End Function

End Class
