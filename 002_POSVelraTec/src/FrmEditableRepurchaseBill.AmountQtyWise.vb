Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Down arrow moves into the lookup grid only when it has rows; otherwise focus stays
            ' here.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus
    End Sub

    Private Sub TxtParty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged
        ' Text holding a "." is left alone so a decimal can be typed; any other zero value is reset to 0
        ' and selected so the next key replaces it.
        If Not TxtDiscPer.Text.Contains(".") Then
            If Val(TxtDiscPer.Text) = 0 Then
                TxtDiscPer.Text = 0
                sender.SelectAll()
            End If
        End If

        ' Only values above 100 are rejected; 100 itself passes.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        Else
            ' Rounded to whole units, e.g. 10% of 250 gives 25.
            TxtDiscAmt.Text = Math.Round((Val(TxtAmt.Text) * Val(sender.text)) / 100, 0)
            TxtDiscLessAmt.text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.SelectAll()
            sender.focus()
        Else
            ' Percent is derived back to three decimals, e.g. 25 of 250 gives 10.
            TxtDiscPer.Text = Math.Round((Val(sender.text) * 100) / Val(TxtAmt.Text), 3)
            TxtDiscLessAmt.text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text), Val(TxtCGSTPer.Text), Val(TxtIGSTPer.Text))
    End Sub

    ''' <summary>
    ''' Rebuilds every amount box for one product line from price, rates and quantity.
    ''' </summary>
    Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double, ByVal CGSTPer_ As Double, ByVal IGSTPer_ As Double)
        Dim CommssnAsTDiscAmt, PinPoint_Disc, DP_As_Per_CmmssnPer, TaxExcldDP, TaxAmt, PinPoint_DP As Double
        Dim CGSTAmt, IGSTAmt, TTLTaxAmt As Double
        Dim DiscResult As String
        Dim DiscParts() As String
        ' Negative quantity becomes 1; zero is kept and yields zero amounts.
        If Val(Qty_) < 0 Then Qty_ = 1
        PinPoint_DP = 0 : DP_As_Per_CmmssnPer = 0 : PinPoint_Disc = 0 : TaxAmt = 0 : TaxExcldDP = 0 : CGSTAmt = 0 : IGSTAmt = 0 : TTLTaxAmt = 0

        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)

        TxtCGSTPer.Text = Val(CGSTPer_)
        TxtIGSTPer.Text = Val(IGSTPer_)

        TxtCGSTAmt.Text = 0
        TxtIGSTAmt.Text = 0
        TxtTtlTaxAmt.Text = 0

        TxtCommssnAmt.Text = 0 : TxtDiscAmt.Text = 0 : TxtTaxAmt.Text = 0

        TxtQty.Text = Val(Qty_)
        DP_As_Per_CmmssnPer = Val(DP_) ' IF DEFULT SETTING 'COMMISSION AFTER TAX DISCOUNT'ON THEN IT WILL BE BASE AMOUNT FROM WHICH COMMISSION WILL GETABLE
        If False And Val(CmmssnPer_) > 0 Then ' FROM HERE WE CALCULATE COMMISSSION IF IT IS ALLOWED TO CMMSSN BEFORE TAX DISCOUNT OR BEFORE TDISC.
            DP_As_Per_CmmssnPer = Math.Round(Val(DP_) * Val(CmmssnPer_) / 100, 2)
            TxtCommssnAmt.Text = Math.Round(Val(DP_As_Per_CmmssnPer) * Val(Qty_), 2) ' IF COMMISSSION IS STARTING THIS LINES ARE VERY POWERFUL
            DP_As_Per_CmmssnPer = Val(DP_) - Val(DP_As_Per_CmmssnPer) 'PINPOINT_DP IS BASIC DP ON WHICH DISCOUNT AND TAX ARE CALCULAABLE
        End If

        ' Strips the tax already included in DP using the combined rate, e.g. DP 118 with CGST 9
        ' and IGST 9 gives 118 * 100 / 118 = 100.
        TaxExcldDP = (Val(DP_As_Per_CmmssnPer) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))
        PinPoint_DP = TaxExcldDP
        ' Without a positive tax-excluded price no discount is looked up and PinPoint_Disc stays
        ' 0.
        If Val(PinPoint_DP) > 0 Then
            DiscResult = ""
            CommssnAsTDiscAmt = 0
            ' The result must hold at least four ";" parts: discount percent, per-unit discount
            ' (parsed with CDbl), commission-as-discount and the commission-on flag.
            DiscResult = Calc_ProdCommssnAsTDisc_OR_TDisc("R", Trim(TxtProdCode.Text), CInt(Val(GroupId_PinPoint)), Val(PinPoint_DP), Val(TDiscPer_), CChar(Trim(IsKit_)))
            DiscParts = DiscResult.Split(";"c)
            TxtDiscPer.Text = DiscParts(0)
            PinPoint_Disc = CDbl(DiscParts(1))
            TxtCmmssnAsTDisc.Text = DiscParts(2)
            TxtCommssnOn.Text = DiscParts(3)
            TxtDiscAmt.Text = Math.Round(Val(PinPoint_Disc) * Val(Qty_), 2)

            ' With flag "A" the discount comes off the tax-inclusive DP, and the tax is stripped
            ' only afterwards at the next "A" check.
            If Trim(TxtCommssnOn.Text) = "A" Then PinPoint_DP = DP_As_Per_CmmssnPer
        End If

        ' A discount larger than the unit price is not subtracted, so the price never goes
        ' negative, though TxtDiscAmt still shows it.
        If Val(PinPoint_DP) >= Val(PinPoint_Disc) Then PinPoint_DP = Math.Round(Val(PinPoint_DP) - Val(PinPoint_Disc), 2)

        ' In "A" mode this holds the discounted price before tax is stripped.
        TxtTaxExcldDP.Text = Val(PinPoint_DP)

        If Trim(TxtCommssnOn.Text) = "A" Then
            PinPoint_DP = (Val(PinPoint_DP) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))
            PinPoint_DP = Math.Round(PinPoint_DP, 2)
        End If

        TaxAmt = (Val(PinPoint_DP) * Val(TaxPer_)) / 100 'COMMISSION AFTER TAX DISCOUNT' IS CHECKED OR NOT IF CHECKED THEN PINT_DP WILL BE AFTER REMOVE TAX ELSE AS COMMISSSION BEFORE TDISC.
        ' Each tax is rounded after multiplying by quantity, and the totals add these rounded
        ' figures.
        TxtTaxAmt.Text = Math.Round(Val(TaxAmt) * Val(Qty_), 2)
        CGSTAmt = (Val(PinPoint_DP) * Val(CGSTPer_)) / 100 'COMMISSION AFTER TAX DISCOUNT' IS CHECKED OR NOT IF CHECKED THEN PINT_DP WILL BE AFTER REMOVE TAX ELSE AS COMMISSSION BEFORE TDISC.
        TxtCGSTAmt.Text = Math.Round(Val(CGSTAmt) * Val(Qty_), 2)

        IGSTAmt = (Val(PinPoint_DP) * Val(IGSTPer_)) / 100 'COMMISSION AFTER TAX DISCOUNT' IS CHECKED OR NOT IF CHECKED THEN PINT_DP WILL BE AFTER REMOVE TAX ELSE AS COMMISSSION BEFORE TDISC.
        TxtIGSTAmt.Text = Math.Round(Val(IGSTAmt) * Val(Qty_), 2)

        TxtTtlTaxAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text), 2)

        TxtAmt.Text = Math.Round(Val(PinPoint_DP) * Val(Qty_), 2)

        ' Equals TxtAmt because the discount was already taken off per unit.
        TxtDiscLessAmt.Text = Math.Round(Val(TxtAmt.Text), 2)

        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text) + Val(TxtAmt.Text), 2)
    End Sub
End Class
