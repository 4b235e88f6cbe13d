' Works out the amount, discount and tax boxes for one line of the customer bill. A change of
' quantity passes the current box values to Calculate_AmountQtyWise. That routine treats the
' entered DP as a unit price that already includes tax, removes the combined tax rate, and writes
' the taxable amount, the tax splits and the totals back into the boxes. Editing the discount
' percent or the discount amount derives the other value from TxtAmt, updates TxtDiscLessAmt, then
' calls Calculate_ProdWiseTaxAmt. All state lives in the form's text boxes and is read back
' through Val, so the discount handlers work from the TxtAmt that Calculate_AmountQtyWise writes.
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged
        ' Text holding a "." is left alone so the user can type a decimal. Val(".") is 0, so
        ' without this check it would be reset to 0.
        If Not TxtDiscPer.Text.Contains(".") Then
            ' Empty or non-numeric text becomes "0" and is selected, so the next keystroke
            ' replaces it.
            If Val(TxtDiscPer.Text) = 0 Then TxtDiscPer.Text = 0 : sender.SelectAll()
        End If

        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!") : sender.text = 0 : sender.text = 0 : sender.SelectAll() : sender.focus() : Exit Sub
        Else
            ' The discount is rounded to whole units: an amount of 1250 at 10 gives 125, and
            ' TxtDiscLessAmt becomes 1125.
            TxtDiscAmt.Text = Math.Round((Val(TxtAmt.Text) * Val(sender.text)) / 100, 0)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        ' This check runs when the box loses focus; a discount above the amount keeps focus here
        ' and leaves the percent and net amount unchanged.
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.SelectAll()
            sender.focus()
            Exit Sub
        Else
            ' The percent is worked back from the amount to three decimals, so 125 off 1250 gives
            ' 10.
            TxtDiscPer.Text = Math.Round((Val(sender.text) * 100) / Val(TxtAmt.Text), 3)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtQty_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtQty.TextChanged
        ' Each quantity edit recomputes the whole line from the values now in the boxes.
        Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text), Val(TxtCGSTPer.Text), Val(TxtIGSTPer.Text))
    End Sub

    '''''Amount and Totals Calculation
    Public Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double, ByVal CGSTPer_ As Double, ByVal IGSTPer_ As Double)
        ' With DP 118, CGST 9, IGST 9, other tax 0 and quantity 2, the unit price is 11800/118 =
        ' 100, CGST and IGST are 18 each, TxtAmt is 200 and TxtTotalAmt is 236.
        Dim NetDp As Double = 0
        Dim DP As Double = 0
        Dim CGSTAmt As Double = 0
        Dim IGSTAmt As Double = 0
        Dim CmmssnAmount As Double = 0
        Dim DiscAmount As Double = 0
        Dim TaxAmount As Double = 0

        ' A negative quantity becomes 1; zero is kept and gives zero amounts.
        If Val(Qty_) < 0 Then Qty_ = 1
        DP = 0 : NetDp = 0 : DiscAmount = 0 : TaxAmount = 0 : CGSTAmt = 0 : IGSTAmt = 0 : CmmssnAmount = 0

        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)
        TxtCGSTPer.Text = Val(CGSTPer_)
        TxtIGSTPer.Text = Val(IGSTPer_)
        ' The output boxes are cleared first so no earlier result survives.
        TxtCGSTAmt.Text = 0 : TxtIGSTAmt.Text = 0 : TxtTtlTaxAmt.Text = 0 : TxtCommssnAmt.Text = 0 : TxtDiscAmt.Text = 0 : TxtTaxAmt.Text = 0

        TxtQty.Text = Val(Qty_)
        NetDp = Val(DP_)

        '' COMMISSION WORK.
        If 0 And Val(CmmssnPer_) > 0 Then
            NetDp = Math.Round(Val(DP_) * Val(CmmssnPer_) / 100, 2)
            TxtCommssnAmt.Text = Math.Round(Val(NetDp) * Val(Qty_), 2)
            NetDp = Val(DP_) - Val(NetDp)
        End If

        ''''' Net Unit DP. 
        DP = (Val(NetDp) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))

        ''''''''''''' DISCOUNT WORK.
        If 0 And Val(TDiscPer_) > 0 Then
            DiscAmount = Val(DP) * Val(TDiscPer_) / 100
            TxtDiscAmt.Text = Math.Round(Val(DiscAmount) * Val(Qty_), 2)
        End If
        DP = Math.Round(Val(DP) - Val(DiscAmount), 3)
        TxtTaxExcldDP.Text = Val(DP)

        '''''' Tax Amounts. 
        TaxAmount = Val(DP) * Val(TaxPer_) / 100
        ' Each tax is the per-unit amount times quantity, rounded to two decimals.
        TxtTaxAmt.Text = Math.Round(Val(TaxAmount) * Val(Qty_), 2)

        '''''' CGST Amounts.
        CGSTAmt = Val(DP) * Val(CGSTPer_) / 100
        TxtCGSTAmt.Text = Math.Round(Val(CGSTAmt) * Val(Qty_), 2)

        '''''' IGST Amounts.
        IGSTAmt = Val(DP) * Val(IGSTPer_) / 100
        TxtIGSTAmt.Text = Math.Round(Val(IGSTAmt) * Val(Qty_), 2)

        '''''' Total Tax Amounts. 
        TxtTtlTaxAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text), 2)

        ''''''' Amount.
        TxtAmt.Text = Math.Round(Val(DP) * Val(Qty_), 2)
        ' The discount uses the same whole-unit rounding as TxtDiscPer_TextChanged.
        TxtDiscAmt.Text = Math.Round((Val(TxtAmt.Text) * Val(TDiscPer_)) / 100, 0)
        TxtDiscLessAmt.Text = Math.Round(Val(TxtAmt.Text) - Val(TxtDiscAmt.Text), 2)
        ' The total adds the taxes to TxtAmt, not to TxtDiscLessAmt.
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text) + Val(TxtAmt.Text), 2)
    End Sub

End Class
