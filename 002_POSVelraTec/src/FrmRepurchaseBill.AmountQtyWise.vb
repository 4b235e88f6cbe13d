' Handles keystrokes and edits in the repurchase bill's entry boxes and recomputes one product
' line's amounts. A Down arrow in the party box moves focus into the main window's data grid.
' Editing the discount percent or discount amount keeps the other one and the discount-less amount
' in step, then calls Calculate_ProdWiseTaxAmt. A quantity change reruns Calculate_AmountQtyWise,
' which strips tax from the tax-inclusive price, applies the discount returned by
' Calc_ProdCommssnAsTDisc_OR_TDisc, then writes per-unit tax and amount figures multiplied by
' quantity back into the text boxes.
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Textbox Events"
    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' The grid is entered only when it has a row past row 0, and focus goes to row 1 in
            ' column Grid_ActvShwngClm.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtPartyName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus
    End Sub

    Private Sub TxtParty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged
        ' Text holding a "." is left alone so a decimal can be typed. Empty or zero text becomes 0
        ' and is selected, so the next keystroke replaces it.
        If Not TxtDiscPer.Text.Contains(".") Then
            If Val(TxtDiscPer.Text) = 0 Then
                TxtDiscPer.Text = 0
                sender.SelectAll()
            End If
        End If
        ' Percentages above 100 are rejected and the box is reset to 0.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        Else
            ' The discount is rounded to whole units, for example 10% of an amount of 500 gives 50
            ' and a discount-less amount of 450.
            TxtDiscAmt.Text = Math.Round((Val(TxtAmt.Text) * Val(sender.text)) / 100, 0)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.SelectAll()
            sender.focus()
        Else
            ' This works the percentage back from the amount to 3 decimals, so a discount of 50 on
            ' 500 gives 10.
            TxtDiscPer.Text = Math.Round((Val(sender.text) * 100) / Val(TxtAmt.Text), 3)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text), Val(TxtCGSTPer.Text), Val(TxtIGSTPer.Text))
    End Sub

    Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double, ByVal CGSTPer_ As Double, ByVal IGSTPer_ As Double)
        Dim DP, DiscPer, DiscAmt, TaxAmt, Cmmssn, CmmsnAmt As Double
        Dim CGSTAmt, IGSTAmt, TtlTaxAmt As Double
        Dim Cmmssn_TDisc As String
        Dim splitedValues() As String
        Dim strCS(0) As Char
        strCS(0) = ";"
        Dim TotalAmt As Double
        ' A negative quantity becomes 1, and zero is kept as it is.
        If Val(Qty_) < 0 Then
            Qty_ = 1
        End If

        TaxAmt = 0
        DP = 0
        DiscAmt = 0
        Cmmssn = 0
        CmmsnAmt = 0
        CGSTAmt = 0
        IGSTAmt = 0
        TtlTaxAmt = 0
        ' Assigning these boxes raises their own TextChanged handlers, for example
        ' TxtDiscPer_TextChanged.
        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)
        TxtCGSTPer.Text = Val(CGSTPer_)
        TxtIGSTPer.Text = Val(IGSTPer_)
        TxtCGSTAmt.Text = 0
        TxtIGSTAmt.Text = 0
        TxtTtlTaxAmt.Text = 0
        TxtCommssnAmt.Text = 0
        TxtDiscAmt.Text = 0
        TxtTaxAmt.Text = 0
        TxtQty.Text = Val(Qty_)
        DP = Val(DP_)
        If 0 And Val(CmmssnPer_) > 0 Then
            DP = Math.Round((Val(DP_) * Val(CmmssnPer_)) / 100, 2)
            TxtCommssnAmt.Text = Math.Round((Val(DP) * Val(Qty_)), 2)
            DP = Val(DP_) - Val(DP)
        End If

        ' This removes all three tax rates from the inclusive price. For example, a DP of 118 with
        ' rates adding up to 18 gives 100.
        TaxAmt = (Val(DP) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))
        TotalAmt = TaxAmt
        If Val(TotalAmt) > 0 Then
            Cmmssn_TDisc = ""
            DiscAmt = 0
            ' The returned string is split on ";" into four fields: discount percent, per-unit
            ' discount amount, commission as discount, and the commission basis flag.
            Cmmssn_TDisc = Calc_ProdCommssnAsTDisc_OR_TDisc("R", Trim(TxtProdCode.Text), Val(GroupId_PinPoint), Val(TotalAmt), Val(TDiscPer_), Trim(IsKit_))

            splitedValues = Cmmssn_TDisc.Split(strCS)
            TxtDiscPer.Text = splitedValues(0)
            DiscAmt = CDbl(splitedValues(1))
            TxtCmmssnAsTDisc.Text = splitedValues(2)
            TxtCommssnOn.Text = splitedValues(3)   'A:Add Disc ;R:Reg Distr
            TxtDiscAmt.Text = Math.Round(Val(DiscAmt) * Val(Qty_), 2)
            ' With flag "A", the discount is taken off the tax-inclusive DP, and tax is removed
            ' again afterwards.
            If Trim(TxtCommssnOn.Text) = "A" Then
                TotalAmt = DP
            End If
        End If
        ' The discount is subtracted only when it does not exceed the current amount.
        If Val(TotalAmt) >= Val(DiscAmt) Then
            TotalAmt = Math.Round(Val(TotalAmt) - Val(DiscAmt), 2)
        End If
        TxtTaxExcldDP.Text = Val(TotalAmt)
        If Trim(TxtCommssnOn.Text) = "A" Then
            TotalAmt = ((Val(TotalAmt) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_))))
            TotalAmt = Math.Round(TotalAmt, 2)
        End If
        ' Each tax is worked out per unit on the net amount and then multiplied by quantity. For
        ' example, a net amount of 100 at 9% CGST with quantity 2 gives 18.
        TaxAmt = (Val(TotalAmt) * Val(TaxPer_)) / 100
        TxtTaxAmt.Text = Math.Round(Val(TaxAmt) * Val(Qty_), 2)
        CGSTAmt = (Val(TotalAmt) * Val(CGSTPer_)) / 100
        TxtCGSTAmt.Text = Math.Round(Val(CGSTAmt) * Val(Qty_), 2)
        IGSTAmt = (Val(TotalAmt) * Val(IGSTPer_)) / 100
        TxtIGSTAmt.Text = Math.Round(Val(IGSTAmt) * Val(Qty_), 2)
        TxtTtlTaxAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text), 2)
        ' The discount has already been taken out, so the discount-less amount equals TxtAmt. The
        ' total then adds the three quantity-scaled taxes.
        TxtAmt.Text = Math.Round(Val(TotalAmt) * Val(Qty_), 2)
        TxtDiscLessAmt.Text = Math.Round(Val(TxtAmt.Text), 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text) + Val(TxtAmt.Text), 2)

    End Sub
#End Region
End Class
