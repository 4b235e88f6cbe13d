' Recomputes cash discount and net payable as the discount percentage changes, clears product
' details, and recomputes a line's amount as its purchase rate changes.
Partial Public Class FrmPI_Old
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' Recalculation runs only while CashDis_Status is blank.
        If Trim(CashDis_Status) = "" Then
            ' A lone "." is let through so a decimal can be typed.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If
            ' Values above 100 are reset to 0.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", vbCritical + vbOKOnly, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                ' Example: total 1250 at 10% gives 125 and net payable 1125.
                TxtCashDiscAmt.Text = Math.Round(Val(TxtTotalAmount.Text) * Val(sender.text) / 100, 0)
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
            End If
        End If

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

    Private Sub TxtPurRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPurRate.TextChanged
        TxtAmt.Text = Val(TxtPurRate.Text) * Val(TxtQty.Text)
        ' Every rate change resets the discount-less amount to the gross line amount.
        TxtDiscLessAmt.Text = Val(TxtAmt.Text)
    End Sub

End Class
