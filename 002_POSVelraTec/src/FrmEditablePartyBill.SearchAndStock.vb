' Handles the billing form's product search, cash discount, invoice type and bank selection
' controls. A search-type box toggles between barcode entry ("B") and product-name entry ("P"),
' and pressing Enter or Tab in the barcode box starts the product lookup. The cash discount
' percent drives the discount amount and net payable from the cash and total amounts. Changing the
' invoice type (when Flag is 1) or ticking the C-form box resets the form, and the stock tooltips
' read the product code and available quantity already shown on the form.
Imports System.Data.OleDb
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Showing the party name box blanks it for fresh entry, while hiding it fills the name and
    ''' code from SoldBy_Name and SoldBy.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible = True Then
            TxtPartyName.Text = "" : TxtPartyCode.Text = ""
        Else
            TxtPartyName.Text = SoldBy_Name : TxtPartyCode.Text = SoldBy
        End If
    End Sub

    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            Get_ProductDetail(True, True)
        End If
    End Sub

    Private Sub TxtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.LostFocus
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        End If
    End Sub

    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Set_ProdSearchingType()
        End If
    End Sub

    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Set_ProdSearchingType()
    End Sub

    Private Sub Set_ProdSearchingType()
        ' Any text other than "B", blank included, switches to barcode mode, so each call flips
        ' between the two modes.
        If UCase(TxtSType.Text) = "B" Then
            TxtSType.Text = "P"
        Else
            TxtSType.Text = "B"
        End If
        ' Product details are cleared before the inputs are swapped so that no half-entered item
        ' carries over into the other mode.
        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False : TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki : TxtProdName.BackColor = Color.White

            LVItem.Visible = False : LblTotalRecords.Visible = False
            TxtProdName.Text = "" : TxtBarcode.SelectAll() : TxtBarcode.Focus()
        ElseIf UCase(TxtSType.Text) = "P" Then
            TxtProdName.Enabled = True : TxtBarcode.Enabled = False
            TxtBarcode.BackColor = Color.White : TxtProdName.BackColor = Color.Khaki
            TxtBarcode.Text = ""
            TxtProdName.SelectAll() : TxtProdName.Focus()
        End If
    End Sub

    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' Recalculation happens only while CashDis_Status is blank.
        If Trim(CashDis_Status) = "" Then
            ' A lone "." is left alone so the user can start typing a decimal value.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.Text = 0
                sender.SelectAll()
                sender.focus()
            Else
                Dim ft As Double
                ft = Val(TxtCashAmt.Text)
                ' Example: a cash amount of 1250 at 5% gives 62.5, which Math.Round rounds to
                ' even, so the discount is 62 and net payable becomes the total minus 62.
                TxtCashDiscAmt.Text = Math.Round(Val(ft) * Val(sender.text) / 100, 0)
                ' With no cash amount there is nothing to discount, so net payable is the full
                ' total and the percent is put back to 0.
                If Val(ft) > 0 Then
                    TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
                Else
                    TxtNetPayable.Text = Val(TxtTotalAmount.Text)
                    sender.Text = 0
                End If
            End If
        End If
    End Sub

    Private Sub CmbInvoiceType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.LostFocus
        ' Only the "S" invoice type enables the form STN field (and the DP field); any other type
        ' disables the STN field and clears it.
        If Trim(UCase(CmbInvoiceType.SelectedValue)) = "S" Then
            TxtFormSTN.Enabled = True
            If True Then
                TxtDP.Enabled = True
            End If
        Else
            TxtFormSTN.Enabled = False : TxtFormSTN.Text = ""
        End If
    End Sub

    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        If Flag = 1 Then
            Reset_Form(True, True)
        End If
        ' Setting a non-empty value first makes TextChanged fire for the party name box even when
        ' it was already empty.
        TxtPartyName.Text = "a" : TxtPartyName.Text = ""
    End Sub

    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Reset_Form(True, True)
    End Sub

    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, ByVal Barcode As String, Optional ByVal PartyCode As String = "", Optional ByVal ProductName As String = "") As Boolean
        ' Reports stock as sufficient for any arguments, since none of them is read.
        Check_CurrentStock = True
    End Function

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.GotFocus, LVItem.GotFocus
        ' The product name box widens to LstVwWid while it or the item list has focus, and shrinks
        ' back to LstVwMinWid when either loses focus.
        TxtProdName.Size = New System.Drawing.Size(LstVwWid, 22)
    End Sub

    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.LostFocus, LVItem.LostFocus
        TxtProdName.Size = New System.Drawing.Size(LstVwMinWid, 22)
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        End If
    End Sub

    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, CmbChqBank.SelectedIndexChanged
        ' One handler serves the cash, DD and cheque bank combos and returns when nothing is
        ' selected. Otherwise the name of the bank changed last is shown in LblActvBankName, but
        ' only while Flag is 1.
        If sender.SelectedValue Is Nothing Then Exit Sub
        If Flag = 1 Then
            LblActvBankName.Text = sender.Text
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub

End Class
