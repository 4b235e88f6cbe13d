' Code for the discount bill form that handles party fields, the product search mode, cash
' discount maths, stock checks and a few focus and tooltip tweaks. Enter in the barcode box starts
' a product lookup, and changing the invoice type or C-form box resets the form. Editing the cash
' discount percent recalculates the discount amount and the net payable. Check_CurrentStock reads
' stock from the service, adds up quantities already in the grid and writes the remainder to
' LblAvailQty, which the tooltips later show.
Imports DevComponents.DotNetBar

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Defining Constants"

#End Region

#Region "Set Party Text"
    ''' <summary>
    ''' Showing the party name box clears both party fields for fresh entry, and hiding it fills
    ''' them back with the SoldBy name and code.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible = True Then
            TxtPartyName.Text = "" : TxtPartyCode.Text = ""
        Else : TxtPartyName.Text = SoldBy_Name : TxtPartyCode.Text = SoldBy
        End If
    End Sub
#End Region

#Region "Search By Code and SlType"

    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only Enter starts the lookup; other keys typed in the barcode box do nothing here.
            Get_ProductDetail(True)
        End If
    End Sub

    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown

        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right) Then Exit Sub

    End Sub
    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
    End Sub

    Private Sub Set_ProdSearchingType()

        If UCase(TxtSType.Text) = "B" Then TxtSType.Text = "P"
        ' Product details are cleared before the input boxes are switched, so no values from the
        ' old search mode carry over.
        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False : TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki : TxtProdName.BackColor = Color.White
            LVItem.Visible = False : TxtProdName.Text = ""
            TxtBarcode.SelectAll()
        ElseIf UCase(TxtSType.Text) = "P" Then
            ' In product-name mode the barcode box is disabled and emptied, and the name box gets
            ' the khaki highlight that marks the active search field.
            TxtProdName.Enabled = True : TxtBarcode.Enabled = False : TxtBarcode.BackColor = Color.White
            TxtProdName.BackColor = Color.Khaki : TxtBarcode.Text = ""
            TxtProdName.SelectAll()
        End If
    End Sub

#End Region

#Region "Discount And Qty"
    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' A non-blank CashDis_Status turns this handler off, so code can set the percent box
        ' without setting off a recalculation.
        If Trim(CashDis_Status) <> "" Then Exit Sub

        Dim SaleAmt_ As Double

        ' A lone "." is left as it is so the user can start typing a decimal, and a negative value
        ' is reset to 0.
        If TxtCashDiscPer.Text <> "." Then
            If (Val(TxtCashDiscPer.Text) < 0) Then
                TxtCashDiscPer.Text = 0
                sender.SelectAll()
            End If
        End If

        ' Only values above 100 are rejected, so exactly 100 goes to the else branch and gives a
        ' discount equal to the cash amount.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            ' Writing 0 fires this handler again, which recomputes the discount as 0 and net
            ' payable as the full total.
            sender.text = 0 : sender.text = 0
            sender.SelectAll() : sender.focus()
        Else
            SaleAmt_ = Val(TxtCashAmt.Text)
            ' The discount is based on TxtCashAmt but taken off TxtTotalAmount, and it is rounded
            ' to whole units. For example, cash 1234 at 7.5% gives 92.55, which rounds to 93, and
            ' a total of 1300 then gives a net payable of 1207.
            TxtCashDiscAmt.Text = Math.Round(Val(SaleAmt_) * Val(sender.text) / 100, 0)
            TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        End If

    End Sub

    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        ' Any change of invoice type clears the bill through Reset_Form(True, False).
        Reset_Form(True, False)
        Exit Sub
    End Sub

    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Reset_Form(True, False)
        Exit Sub
    End Sub

    'TQty is Current Count.
    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, ByVal Barcode As String, Optional ByVal PartyCode As String = "") As Boolean
        ' Returns True when the stock for this product and batch covers the quantity billed, and
        ' otherwise shows a message and returns False. If an exception is caught, the message is
        ' shown and the function ends without a Return, so it yields False.
        Dim Ds_ As New DataSet
        Dim CurrStock_ As Double
        Dim sSqlStr As String
        Dim ErrStr_, ErrTitle_, Cond_ As String
        Dim TQty_ As Double
        Dim Ir_ As Int16

        CurrStock_ = 0
        ' A blank party code means the stock is read from the SoldBy location.
        If PartyCode = "" Then PartyCode = SoldBy
        ErrStr_ = ""
        ErrTitle_ = "" : Cond_ = ""
        ' When stock is kept separately by product type, the query is also filtered on the current
        ' ProdType_.
        If MNGSeparate_Stock_K_P = True Then Cond_ = "And ProdType='" & Replace(Trim((UCase(ProdType_))), "'", "''") & "'"

        Try

            sSqlStr = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock From Im_CurrentStock" & _
            " Where FCode='" & Replace(Trim(PartyCode), "'", "''") & "' and ProdId='" & Replace(ProdId, "'", "''") & "' and BatchCode='" & Replace(Barcode, "'", "''") & "' " & Cond_ & " Group By ProdId,BatchCode"
            If Ds_.Tables.Contains("Stock") = True Then Ds_.Tables("Stock").Clear()
            MyWs.RetrData(Ds_, "Stock", sSqlStr, DsnName, UserName, Passw)

            ' No matching row counts as zero stock, and a negative sum is raised to zero on the
            ' next line.
            If Ds_.Tables("Stock").Rows.Count = 0 Then
                CurrStock_ = 0
            Else : CurrStock_ = Ds_.Tables("Stock").Rows(0).Item("CurrentStock")
            End If
            If Val(CurrStock_) < 0 Then CurrStock_ = 0

            'Check Already Added Item from another Grid Row.
            TQty_ = 0
            ' The grid row whose number equals BtnAdd.AccessibleDescription is the one being
            ' edited, so its new Sale_Qty is counted in place of its stored quantity. For example,
            ' with stock 10, row 1 holding 4 and row 2 edited to 5, the total is 9 and the label
            ' shows 1.
            For Ir_ = 1 To GridData.Rows
                If (Trim(GridData.Cell(Ir_, ClmNo_ProdId).Text) = Trim(ProdId)) And (Trim(GridData.Cell(Ir_, ClmNo_BatchNo).Text) = Trim(Barcode)) Then
                    If Val(BtnAdd.AccessibleDescription) = Ir_ Then
                        TQty_ = TQty_ + Val(Sale_Qty)
                    Else : TQty_ = TQty_ + GridData.Cell(Ir_, ClmNo_Qty).DoubleValue
                    End If
                End If
            Next
            ' The label shows the stock left after what is billed. If the bill already exceeds
            ' stock, it shows 0 so it never goes negative.
            If Val(TQty_) > Val(CurrStock_) Then
                LblAvailQty.Text = 0
            Else : LblAvailQty.Text = Val(CurrStock_) - Val(TQty_)
            End If
            ' Sale_Qty becomes the larger of itself and the grid total, so the check below tests
            ' the bigger figure.
            If Val(TQty_) > Val(Sale_Qty) Then Sale_Qty = Val(TQty_)

            ' Zero stock is reported first, and the over-quantity message appears only when some
            ' stock exists.
            If CurrStock_ = 0 Or CurrStock_ < 0 Then
                ErrStr_ = "Stock not available of Product " & ProdId & "!!!"
                ErrTitle_ = "Availability Zero!!!"
            ElseIf (Val(Sale_Qty) > Val(CurrStock_)) Then
                ErrTitle_ = "Check Availability!!!"    'Sale_Qty = Current Count
                ErrStr_ = "Please Adjust Quantity of Product " & ProdId & "!!!" & vbCrLf & "Avail.Stock: " & Val(CurrStock_)
            End If
            If Trim(ErrStr_) = "" Then
                Return True
            Else
                MsgBox(ErrStr_, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, ErrTitle_)
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly) : Exit Try
        End Try

    End Function

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ' The tooltip shows LblAvailQty as Check_CurrentStock last set it.
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & _
        Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub
    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & _
        Trim(UCase(TxtProdCode.Text)) & vbCrLf & "     Available Stock: " & Val(LblAvailQty.Text))
        Exit Sub
    End Sub
#End Region

#Region "Prod Name GotFocus"

    ''' <summary>
    ''' This handler runs when the product list gets focus and widens the product name box to the
    ''' list width, and the matching lost-focus handler narrows it again.
    ''' </summary>
    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.GotFocus
        TxtProdName.Size = New System.Drawing.Size(LstVwWid, 22)
        Exit Sub
    End Sub
    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.LostFocus

        TxtProdName.Size = New System.Drawing.Size(LstVwMinWid, 22)
        ' Leaving the product list also hides the payment mode panel if it is showing.
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
        Exit Sub
    End Sub
#End Region

#Region "combobox Bank"
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, CmbChqBank.SelectedIndexChanged
        ' This handler is shared by the three bank combos and does nothing when no value is
        ' selected. It copies the bank name to the label and tooltip only when Flag is 1.
        If sender.SelectedValue Is Nothing Then Exit Sub
        If Flag = 1 Then
            Me.LblActvBankName.Text = sender.Text : ToolTip1.SetToolTip(sender, sender.Text)

        End If
    End Sub
#End Region

End Class
