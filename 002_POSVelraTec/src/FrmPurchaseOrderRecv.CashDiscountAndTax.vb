' Keeps a purchase receipt's cash discount percentage, discount amount and net payable in step,
' filters typed keys in the detail grid by column, and enables or locks the tax type, tax base and
' GST combos according to the invoice type. Typing a percentage derives the amount from the total,
' and leaving the amount box derives the percentage back. CashDis_Status is set to a non-blank
' value during that back-calculation, so the percentage box's TextChanged handler does not
' recompute the amount in turn. The tax combo logic runs only when Flag_ is 1, and each combo's
' LostFocus handler then calls Reset_Form with its own code.
Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    Private cl As Integer
    Private Flag_ As Integer
    Private CashDis_Status As String

    Private Sub TxtCashDiscPer_TextChanged(sender As Object, e As EventArgs) Handles TxtCashDiscPer.TextChanged
        ' A blank status means the user typed the percentage, so it is handled here; while the
        ' amount box's LostFocus is writing the percentage, the whole handler is skipped.
        If Trim(CashDis_Status) = "" Then
            ' A lone "." is left as typed so a decimal can be started; Val gives 0 for it.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If
            ' Only values above 100 are rejected, so exactly 100 passes and makes the discount
            ' equal to the total.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                ' The amount is rounded to whole units: a total of 1234 at 2.5% gives 30.85,
                ' stored as 31. Net payable is then 1234 + freight 50 - (31 + other charges 20) =
                ' 1233.
                Me.TxtCashDiscAmt.Text = Math.Round((Val(Me.TxtTotalAmount.Text)) * Val(sender.text) / 100, 0)
                Me.TxtNetPayable.Text = Val(Me.TxtTotalAmount.Text) + Val(Me.TxtFreightAmt.Text) - (Val(Me.TxtCashDiscAmt.Text) + Val(Me.TxtOtherCharges.Text))
            End If
        End If
    End Sub
    Private Sub TxtCashDiscAmt_LostFocus(sender As Object, e As EventArgs) Handles TxtCashDiscAmt.LostFocus
        CashDis_Status = "Start..."
        ' Blank or non-numeric text evaluates to 0 and is written back as "0".
        If Val(Me.TxtCashDiscAmt.Text) = 0 Then
            Me.TxtCashDiscAmt.Text = 0
            Me.TxtCashDiscAmt.SelectAll()
        End If
        If Val(Me.TxtCashDiscAmt.Text) > Val(Me.TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            Me.TxtCashDiscAmt.Text = 0
            Me.TxtCashDiscAmt.SelectAll()
            Me.TxtCashDiscAmt.Focus()
        Else
            ' The percentage is derived to two decimals, so 31 on a total of 1234 gives 2.51. A
            ' zero total gives 0 instead of dividing by zero.
            TxtCashDiscPer.Text = If(Val(Me.TxtTotalAmount.Text) = 0, 0, Math.Round(Val(sender.text) * 100 / Val(Me.TxtTotalAmount.Text), 2))
            Me.TxtNetPayable.Text = Val(Me.TxtTotalAmount.Text) + Val(Me.TxtFreightAmt.Text) - (Val(Me.TxtCashDiscAmt.Text) + Val(Me.TxtOtherCharges.Text))
        End If
        ' The status is cleared only after both fields are written, so later typing in the
        ' percentage box recalculates again.
        CashDis_Status = ""
    End Sub
    Private Sub TxtCashDiscAmt_TextChanged1(sender As Object, e As EventArgs) Handles TxtCashDiscAmt.TextChanged
        If Me.TxtCashDiscAmt.Text.Contains(".") Then
            ToolTip1.SetToolTip(sender, "Only Round Off Value Allowed!!!")
        End If
        ' The rounded value has no ".", so the TextChanged this assignment raises makes no further
        ' change.
        If sender.text.Contains(".") Then sender.text = Math.Round(Val(sender.text), 0)
    End Sub
    Private Sub GridDetail_KeyPress(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridDetail.KeyPress
        Dim cl As Integer = GridDetail.ActiveCell.Col ' the line grid's own column; the form's cl is the order grid's
        ' Columns 11 and 17 to 20 take only digits and backspace, column 23 also takes ".",
        ' columns 7 and 8 reject every typed key, and all other columns are unfiltered.
        If cl = 11 Or cl = 17 Or cl = 18 Or cl = 19 Or cl = 20 Then
            If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = ChrW(8) Then
            Else
                e.Handled = True
            End If
        ElseIf cl = 23 Then
            If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = ChrW(8) Then
            Else
                e.Handled = True
            End If
        ElseIf cl = 7 Or cl = 8 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Fill_TaxTypeCombo()
        If Flag_ = 1 Then
            Dim Invoice_Type As String = Trim(CmbInvoiceType.SelectedValue)
            ' For "V", the GST combo is enabled only when the tax base is not "P"; it is never
            ' disabled here.
            If UCase(Trim(Invoice_Type)) = "V" Then
                Obj_Cls.Combo_TaxTypeSummary(Me.CmbTaxType, Me, False, False)
                CmbTaxType.Enabled = True
                CmbTaxBase.Enabled = True
                Dim TaxBase As String = UCase(CmbTaxBase.SelectedValue)
                If Trim(TaxBase) <> "P" Then
                    CmbGST.Enabled = True
                End If
            ElseIf UCase(Trim(Invoice_Type)) = "S" Then
                Obj_Cls.Combo_TaxTypeSummary(Me.CmbTaxType, Me, False, True)
                Me.CmbTaxType.SelectedValue = "E"
                Me.CmbTaxType.Enabled = False
                CmbGST.SelectedValue = 0
                CmbGST.Enabled = False
                CmbTaxBase.Enabled = False
                CmbTaxBase.SelectedValue = "P"
            End If
        End If
    End Sub
    Private Sub CmbInvoiceType_LostFocus(sender As Object, e As EventArgs) Handles CmbInvoiceType.LostFocus
        ' The tax types are refilled before Reset_Form("TT") runs.
        Fill_TaxTypeCombo()
        Call Reset_Form("TT")
    End Sub
    Private Sub LblGSTPer_MouseHover(sender As Object, e As EventArgs) Handles LblGSTPer.MouseHover
        ToolTip1.SetToolTip(sender, "Goods And Service Tax")
    End Sub
    Private Sub LblSGST_MouseHover(sender As Object, e As EventArgs) Handles LblSGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "State Goods And Service Tax/Union Territory Goods And Service Tax")
    End Sub
    Private Sub LblCGST_MouseHover(sender As Object, e As EventArgs) Handles LblCGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Central Goods And Service Tax")
    End Sub
    Private Sub LblIGST_MouseHover(sender As Object, e As EventArgs) Handles LblIGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Integrated Goods And Service Tax")
    End Sub
    Private Sub CmbGST_LostFocus(sender As Object, e As EventArgs) Handles CmbGST.LostFocus
        Call Reset_Form("TP")
        ' TmrMsg runs only while LblImgMsg shows text after Reset_Form.
        If LblImgMsg.Text = "" Then
            TmrMsg.Stop()
        Else
            TmrMsg.Start()
        End If
    End Sub
    Private Sub CmbGST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGST.SelectedIndexChanged
        If Flag_ = 1 Then
            Me.TxtTaxPer.Text = CmbGST.SelectedValue
            ' A zero rate on an "S" invoice keeps the combo disabled, matching the lock set in
            ' Fill_TaxTypeCombo.
            If CmbGST.SelectedValue = 0 And UCase(Trim(CmbInvoiceType.SelectedValue)) = "S" Then
                CmbGST.Enabled = False
            Else
                CmbGST.Enabled = True
            End If
        End If
    End Sub
    Private Sub GridDetail_Load(sender As Object, e As EventArgs)
    End Sub
    Private Sub GridDetail_Invalidated(sender As Object, e As InvalidateEventArgs) Handles GridDetail.Invalidated
    End Sub
End Class
