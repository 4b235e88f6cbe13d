' Handles the billing form's search-mode toggle, the seller party fields, cash discount
' recalculation and the stock check for a sale line. Arrow keys or a double-click on the
' search-type box flip between barcode ("B") and product-name ("P") entry, clearing product
' details and moving focus and highlight to the active box. The cash discount percent drives the
' discount amount and net payable from the cash amount. Check_CurrentStock reads stored stock for
' a party, product and batch through MyWs, shows what remains after grid quantities, and refuses
' the sale with a message when stock is zero or short.
Imports FlexCell
Imports NewTexBoxControl
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Control Variables"
#End Region

#Region "Form Variables"

#End Region

#Region "All Events"

    ''' <summary>
    ''' Showing the party box clears it for manual entry; hiding it puts back the SoldBy name and
    ''' code.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible = True Then
            TxtPartyName.Text = ""
            TxtPartyCode.Text = ""
        Else
            TxtPartyName.Text = SoldBy_Name
            TxtPartyCode.Text = SoldBy
        End If
    End Sub

    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Get_ProductDetail(True, True)
        End If
    End Sub

    'When in the form press up or down key or left right key 
    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        ' Every arrow key toggles the mode, so pressing Down twice returns to the starting mode.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Set_ProdSearchingType()
        End If
    End Sub

    'When in the form double click on textbox
    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Set_ProdSearchingType()
    End Sub

    'Set Product searching type Barcode or product
    Private Sub Set_ProdSearchingType()
        ' Any text other than "B", including an empty box, switches to "B", so a blank box starts
        ' in barcode mode.
        If UCase(TxtSType.Text) = "B" Then
            TxtSType.Text = "P"
        Else
            TxtSType.Text = "B"
        End If
        ' Product details are cleared on every toggle, before the active box is chosen.
        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False
            TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki
            TxtProdName.BackColor = Color.White
            ' The item list and record count are hidden only on entering barcode mode; product
            ' mode leaves their visibility unchanged here.
            LVItem.Visible = False
            LblTotalRecords.Visible = False

            TxtProdName.Text = ""
            TxtBarcode.SelectAll()
            TxtBarcode.Focus()
        ElseIf UCase(TxtSType.Text) = "P" Then
            TxtProdName.Enabled = True
            TxtBarcode.Enabled = False
            TxtBarcode.BackColor = Color.White
            TxtProdName.BackColor = Color.Khaki
            TxtBarcode.Text = ""
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If
    End Sub

    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' Amounts are recalculated only while CashDis_Status is blank; any other value leaves them
        ' as they are.
        If Trim(CashDis_Status) = "" Then
            Dim D As Double
            ' A lone "." is let through so the user can start typing a decimal.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If

            ' Values above 100 are reset to 0, which raises TextChanged again and recomputes with
            ' a zero discount, making net payable equal the cash amount.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                D = Val(TxtCashAmt.Text)
                ' Rounded to whole units: cash 1250 at 12.5% gives 156.25, shown as 156, so net
                ' payable is 1094.
                TxtCashDiscAmt.Text = Math.Round(((Val(D) * Val(sender.text)) / 100), 0)
                TxtNetPayable.Text = Val(D) - Val(TxtCashDiscAmt.Text)
            End If
        End If
    End Sub
    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        ' Changing the invoice type, like toggling the C-form box, resets the form.
        Reset_Form(True, True)
    End Sub
    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Reset_Form(True, True)
    End Sub

    ''' <summary>
    ''' Returns True when stock covers Sale_Qty; otherwise it shows a message and returns False. If
    ''' an exception is caught, its message is shown and the function ends without a Return, so the
    ''' result is False.
    ''' </summary>
    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, ByVal Barcode As String, Optional ByVal PartyCode As String = "", Optional ByVal ProductName As String = "") As Boolean
        Dim Ds As New DataSet
        Dim SQ As String, C_Stock As Double
        C_Stock = 0
        ' A blank party code falls back to SoldBy, the seller's stock.
        If PartyCode = "" Then PartyCode = SoldBy

        Dim ErrMsg As String = "", ErrTitle As String = "", PrdTp As String = "", ErrPartyTypeMsg As String = ""

        ' With separate stock by type, the query is also limited to the current ProdType_.
        If MNGSeparate_Stock_K_P Then PrdTp = "And ProdType='" & Replace(Trim(UCase(ProdType_)), "'", "''") & "'"
        Try
            ' Single quotes in each value are doubled before being placed in the SQL; grouping by
            ' product and batch yields at most one summed row.
            SQ = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock From Im_CurrentStock where FCode='" & Replace(Trim(PartyCode), "'", "''") & "' and ProdId='" & Replace(ProdId, "'", "''") & "' and BatchCode='" & Replace(Barcode, "'", "''") & "' " & PrdTp & " Group By ProdId,BatchCode"
            If Ds.Tables.Contains("Stock") Then Ds.Tables("Stock").Clear()
            MyWs.RetrData(Ds, "Stock", SQ, DsnName, UserName, Passw)

            If Ds.Tables("Stock").Rows.Count = 0 Then
                C_Stock = 0

            Else
                C_Stock = Ds.Tables("Stock").Rows(0)("CurrentStock")
            End If
            ' Negative stock is treated as zero.
            If Val(C_Stock) < 0 Then C_Stock = 0

            Dim G_Qty As Double = 0
            ' Grid rows start at 1; quantities already on the bill for the same product and batch
            ' are summed.
            For row As Int16 = 1 To GridData.Rows
                If Trim(GridData.Cell(row, ClmNo_ProdId).Text) = Trim(ProdId) And Trim(GridData.Cell(row, ClmNo_BatchNo).Text) = Trim(Barcode) Then
                    G_Qty = G_Qty + GridData.Cell(row, ClmNo_Qty).DoubleValue
                End If
            Next
            ' The label shows stock left after the grid, e.g. stored 10 and 4 on the grid gives 6;
            ' the shortage test below compares Sale_Qty with the stored stock C_Stock, not with
            ' this figure.
            LblAvailQty.Text = Val(C_Stock) - Val(G_Qty)
            If C_Stock = 0 Or C_Stock < 0 Then
                ' With no product name supplied, the message names only the product code;
                ' otherwise it also gives the name and batch.
                If Trim(ProductName) = "" Then
                    ErrMsg = "Stock Not Available For " & ErrPartyTypeMsg & "Product Code: " & """" & Trim(ProdId) & """" & "!!!"
                    ErrTitle = "Availability Zero!!!"
                Else
                    ErrMsg = "Stock Not Available For " & ErrPartyTypeMsg & "Product: " & vbCrLf & "Code: " & """" & Trim(ProdId) & """" & vbCrLf & "Name: " & """" & Trim(ProductName) & """" & vbCrLf & "Batch No.: " & """" & Trim(Barcode) & """"
                    ErrTitle = "Availability Zero!!!"
                End If

            ElseIf Val(Sale_Qty) > Val(C_Stock) Then
                ' E.g. stored stock 5 and Sale_Qty 7 gives this message and a False result.
                ErrTitle = "Check Availability!!!"
                ErrMsg = "Please Adjust Quantity For Product Code: " & Trim(ProdId) & "!!!" & vbCrLf & "Avail.Stock: " & Val(C_Stock)
            End If

            If Trim(ErrMsg) = "" Then
                Return True
            Else
                MsgBox(ErrMsg, MsgBoxStyle.Critical, ErrTitle)
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


#End Region

#Region "Event Effects"

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ' The tooltip repeats the current product code and the available quantity from the label.
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.GotFocus
        ' These handlers fire on LVItem focus: the product name box is widened while the list has
        ' focus.
        TxtProdName.Size = New Size(LstVwWid, 22)
    End Sub

    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.LostFocus
        ' Losing focus also hides the payment-mode panel.
        TxtProdName.Size = New Size(LstVwMinWid, 22)
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
    End Sub
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, CmbChqBank.SelectedIndexChanged
        ' The three bank combos share this handler; nothing happens with no selected value or
        ' while Flag is not 1.
        If sender.SelectedValue Is Nothing Or Flag <> 1 Then Exit Sub
        LblActvBankName.Text = sender.Text
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub
#End Region


End Class
