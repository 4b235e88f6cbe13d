' Handles the party bill form's item-entry and payment-side events: switching between barcode and
' product-name search, recalculating the cash discount and net payable, reacting to invoice-type
' and C-form changes, and checking stock before a sale line is accepted. Enter or Tab in the
' barcode box hands off to Get_ProductDetail, while the search-type toggle clears item details
' through Clear_ProdDtl before enabling one input and disabling the other. Check_CurrentStock
' reads stock for the party, product and batch through MyWs.RetrData, subtracts quantities already
' on GridData for that product and batch to show the available quantity in LblAvailQty, and
' reports shortages by message box. The shared Flag must equal 1 for the invoice-type reset and
' the bank label update, and CashDis_Status must be blank for discount recalculation.
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Showing the party name box blanks both party fields for fresh entry; hiding it restores them
    ''' to SoldBy_Name and SoldBy.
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
        ' Tab as well as Enter triggers the lookup, so tabbing out of the barcode box still loads
        ' the item.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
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
    ''' <summary>
    ''' Any value other than "B", including empty, becomes "B". Clear_ProdDtl runs between the
    ''' toggle and the control setup so the previous item's details are cleared, and Khaki marks the
    ''' active input.
    ''' </summary>
    Private Sub Set_ProdSearchingType()
        If UCase(TxtSType.Text) = "B" Then
            TxtSType.Text = "P"
        Else
            TxtSType.Text = "B"
        End If
        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False
            TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki
            TxtProdName.BackColor = Color.White
            ' Only barcode mode hides the item list and its record count; the "P" branch leaves
            ' their visibility unchanged.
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
        If Trim(CashDis_Status) = "" Then
            Dim CashAmt As Double
            ' A lone "." is let through so a decimal percentage can be typed, and a negative value
            ' is reset to 0.
            If TxtCashDiscPer.Text = "." Then
            ElseIf Val(TxtCashDiscPer.Text) < 0 Then
                TxtCashDiscPer.Text = 0
                sender.SelectAll()
            End If
            ' Exactly 100 passes this test; only values above 100 are rejected and reset.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                CashAmt = Val(TxtCashAmt.Text)
                ' The discount is rounded to whole units: cash amount 1250 at 7.5% gives 93.75,
                ' shown as 94, so net payable becomes total minus 94.
                TxtCashDiscAmt.Text = Math.Round(Val(CashAmt) * Val(sender.text) / 100, 0)
                If Val(CashAmt) > 0 Then
                    TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
                Else
                    ' With no cash amount the net payable equals the total, and resetting the
                    ' percentage re-raises this handler, which then computes a zero discount.
                    TxtNetPayable.Text = Val(TxtTotalAmount.Text)
                    sender.text = 0
                End If
            End If
        End If
    End Sub

    Private Sub CmbInvoiceType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.LostFocus
        ' Invoice type "S" enables the form STN box and TxtDP; any other type disables and clears
        ' the STN box but leaves TxtDP as it is.
        If Trim(UCase(CmbInvoiceType.SelectedValue)) = "S" Then
            TxtFormSTN.Enabled = True
            If True = True Then
                TxtDP.Enabled = True
            End If
        Else
            TxtFormSTN.Enabled = False
            TxtFormSTN.Text = ""
        End If
    End Sub
    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        If Flag = 1 Then
            Reset_Form(True, True)
        End If
        ' Writing "a" then "" raises two TextChanged events on the party name even when it was
        ' already empty.
        TxtPartyName.Text = "a"
        TxtPartyName.Text = ""
    End Sub

    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Reset_Form(True, True)
    End Sub

    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, _
                                        ByVal Barcode As String, Optional ByVal PartyCode As String = "", _
                                        Optional ByVal ProductName As String = "") As Boolean
        Dim StrSql As String
        Dim dtstk As New DataSet, CurrStk As Double, ErrMsg As String, i As Int16, CurrSaleQty As Double
        CurrStk = 0
        ' A blank party code falls back to SoldBy.
        If PartyCode = "" Then
            PartyCode = SoldBy
        End If
        Dim ErrMsg2 As String = "", ErrMsg1 As String = "", F_Clause As String = "", ItemTyp_Name As String = ""
        ' With separate kit and product stock, the query is limited to the current ProdType_, and
        ' type "K" adds "Kit " to the messages.
        If MNGSeparate_Stock_K_P = True Then
            F_Clause = "And ProdType='" & Replace(Trim(UCase(ProdType_)), "'", "''") & "'"
            If Trim(UCase(ProdType_)) = "K" Then
                ItemTyp_Name = "Kit "
            End If
        End If
        Try
            ' Single quotes in each value are doubled; the Having clause drops batches whose total
            ' is zero or less, so such stock returns no row and is treated as 0.
            StrSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock From Im_CurrentStock where FCode='" & Replace(Trim(PartyCode), "'", "''") & "' and ProdId='" & Replace(ProdId, "'", "''") & "' and BatchCode='" & Replace(Barcode, "'", "''") & "' " & F_Clause & _
                                            " Group By ProdId,BatchCode Having Sum(Qty)>0"
            If dtstk.Tables.Contains("Stock") = True Then
                dtstk.Tables("Stock").Clear()
            End If
            MyWs.RetrData(dtstk, "Stock", StrSql, DsnName, UserName, Passw)

            If dtstk.Tables("Stock").Rows.Count = 0 Then
                CurrStk = 0
            Else
                CurrStk = dtstk.Tables("Stock").Rows(0).Item("CurrentStock")
            End If
            If Val(CurrStk) < 0 Then
                CurrStk = 0
            End If
            CurrSaleQty = 0
            ' Grid rows are counted from 1 here; only rows matching both product and batch add to
            ' the quantity already entered.
            For i = 1 To GridData.Rows
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) = Trim(ProdId) And _
                 Trim(GridData.Cell(i, ClmNo_BatchNo).Text) = Trim(Barcode) Then

                    CurrSaleQty = CurrSaleQty + GridData.Cell(i, ClmNo_Qty).DoubleValue
                End If
            Next
            ' With stock 10 and 3 already on the grid, this shows 7; the shortage test below
            ' compares Sale_Qty with the full CurrStk, not with this net figure.
            LblAvailQty.Text = Val(CurrStk) - Val(CurrSaleQty)
            ' Zero stock gives "Availability Zero!!!", with code, name and batch listed when a
            ' product name is passed; otherwise stock 5 with Sale_Qty 6 gives "Check
            ' Availability!!!".
            If CurrStk = 0 Or CurrStk < 0 Then
                If Trim(ProductName) = "" Then
                    ErrMsg1 = "Stock Not Available For " & ItemTyp_Name & "Product Code: """ & Trim(ProdId) & """!!!"

                    ErrMsg2 = "Availability Zero!!!"
                Else
                    ErrMsg1 = "Stock Not Available For " & ItemTyp_Name & "Product: " & vbCrLf & _
                    "Code: """ & Trim(ProdId) & """" & vbCrLf & "Name: """ & Trim(ProductName) & """" & vbCrLf & "Batch No.: """ & Trim(Barcode) & """"

                    ErrMsg2 = "Availability Zero!!!"
                End If
            ElseIf Val(Sale_Qty) > Val(CurrStk) Then
                ErrMsg2 = "Check Availability!!!"

                ErrMsg1 = "Please Adjust Quantity For " & ItemTyp_Name & "Product: " & vbCrLf & _
                "Code: """ & Trim(ProdId) & """" & vbCrLf & "Name: """ & Trim(ProductName) & """" & vbCrLf _
                & "Avail.Stock: " & Val(CurrStk)
            End If
            ' Only ErrMsg1 decides the result; if an exception is caught, its message is shown and
            ' the function returns Boolean's default, False.
            If Trim(ErrMsg1) = "" Then
                Return True
            Else
                MsgBox(ErrMsg1, MsgBoxStyle.Critical, ErrMsg2)
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ' The tooltip is rebuilt from the current product code and LblAvailQty on every hover.
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub
    ''' <summary>
    ''' These two handlers respond to LVItem focus: the product name box widens to LstVwWid while
    ''' the list has focus and shrinks back to LstVwMinWid when it loses it.
    ''' </summary>
    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.GotFocus
        TxtProdName.Size = New Size(LstVwWid, 22)
    End Sub
    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.LostFocus
        TxtProdName.Size = New Size(LstVwMinWid, 22)
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shared by the three bank combos; it exits when nothing is selected, and shows the chosen
    ''' bank's text only when Flag equals 1.
    ''' </summary>
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, CmbChqBank.SelectedIndexChanged
        If sender.SelectedValue Is Nothing Then
            Exit Sub
        End If
        If Flag = 1 Then
            LblActvBankName.Text = sender.Text
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub

End Class
