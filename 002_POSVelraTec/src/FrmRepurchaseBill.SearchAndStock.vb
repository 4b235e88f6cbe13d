' Handlers for the repurchase bill form. They switch product entry between barcode and
' product-name search, keep the cash discount and net payable in step with the discount
' percentage, and reset the form when the invoice type or C-Form flag changes. Check_CurrentStock
' totals the stock for a product and batch, subtracts the quantity already on the grid, and writes
' the result to LblAvailQty. The stock tooltips then read that label, so they show the figure from
' the latest check.
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Showing the party name box blanks both fields for fresh entry. Hiding it refills them with
    ''' the SoldBy_Name and SoldBy defaults.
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

    ''' <summary>
    ''' Enter looks up the product. Keys.D3 only bumps Barcode_Counter. Every key, whatever it is,
    ''' rewrites TxtRemarks with the counter.
    ''' </summary>
    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Get_ProductDetail(True, True)
        ElseIf e.KeyCode = Keys.D3 Then
            Barcode_Counter += 1
        End If
        TxtRemarks.Text = Barcode_Counter
    End Sub

    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        ' Any arrow key flips the search type, the same as a double-click does.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Set_ProdSearchingType()
        End If
    End Sub

    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Set_ProdSearchingType()
    End Sub

    ''' <summary>
    ''' Anything other than "B" (case-insensitive) becomes "B", so "p" or an empty box both switch
    ''' to barcode mode. Product details are cleared before the controls are re-enabled.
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

            LVItem.Visible = False
            LblTotalRecords.Visible = False
            TxtProdName.Text = "" 'For Clear List View
            TxtBarcode.SelectAll()
            TxtBarcode.Focus()
        ElseIf UCase(TxtSType.Text) = "P" Then
            TxtProdName.Enabled = True
            TxtBarcode.Enabled = False
            TxtBarcode.BackColor = Color.White
            TxtProdName.BackColor = Color.Khaki

            ' Product-name mode blanks the barcode so no old barcode stays behind.
            TxtBarcode.Text = ""
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Nothing is recalculated while CashDis_Status holds any non-blank text. A lone "." is skipped
    ''' so a decimal can be typed.
    ''' </summary>
    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        If Trim(CashDis_Status) = "" Then
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If
            ' Only values above 100 are rejected; exactly 100 goes on to the calculation.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                Dim CashAmt As Double = Val(TxtCashAmt.Text)
                ' The discount is taken on TxtCashAmt and rounded to whole units, but it is
                ' subtracted from TxtTotalAmount. For example, 5% of 2500 gives 125, and a total
                ' of 3000 then leaves a net payable of 2875.
                TxtCashDiscAmt.Text = Math.Round((Val(CashAmt) * Val(sender.text)) / 100, 0)
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
            End If
        End If
    End Sub

    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        ' Changing the invoice type resets the form with the same flags the C-Form toggle uses.
        Reset_Form(True, False, True)
    End Sub

    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Reset_Form(True, False, True)
        If ChkBxCForm.Checked = True Then
            ChkBxCForm.ForeColor = Color.RoyalBlue
        Else
            ChkBxCForm.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Returns True when stock covers the quantity. Otherwise it shows a message and returns False.
    ''' If an exception is caught, the function falls through and returns the default False.
    ''' </summary>
    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, ByVal Barcode As String, Optional ByVal PartyCode As String = "", Optional ByVal ProductName As String = "") As Boolean
        Dim Data_Set As New DataSet
        Dim Org_Qty As Double = 0

        ' An empty party code falls back to SoldBy.
        If PartyCode = "" Then PartyCode = SoldBy

        Dim sqlStr As String, Message As String = "", Title As String = "", Sql_ProdType As String = ""
        Dim Kit_Msg As String = ""

        ' With separate kit/product stock, the query also filters on ProdType_. Type "K" adds "Kit
        ' " to the messages.
        If MNGSeparate_Stock_K_P Then 'Kit Product Management
            Sql_ProdType = "And ProdType='" & Replace(Trim(UCase(ProdType_)), "'", "''") & "'"
            If Trim(UCase(ProdType_)) = "K" Then
                Kit_Msg = "Kit "
            End If
        End If

        Try
            ' Quotes are doubled inside each SQL literal. Grouping on the filtered ProdId and
            ' BatchCode yields at most one row.
            sqlStr = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock From Im_CurrentStock Where FCode='" & Replace(Trim(PartyCode), "'", "''") & _
                "' and ProdId='" & Replace(ProdId, "'", "''") & _
                "' and BatchCode='" & Replace(Barcode, "'", "''") & _
                "' " & Sql_ProdType & " Group By ProdId,BatchCode"
            If Data_Set.Tables.Contains("Stock") Then Data_Set.Tables("Stock").Clear()
            MyWs.RetrData(Data_Set, "Stock", sqlStr, DsnName, UserName, Passw)

            ' A missing row counts as zero stock, and negative stock is clamped to zero.
            If Data_Set.Tables("Stock").Rows.Count = 0 Then
                Org_Qty = 0
            Else
                Org_Qty = Data_Set.Tables("Stock").Rows(0)("CurrentStock")
            End If
            If Val(Org_Qty) < 0 Then Org_Qty = 0
            Dim J As Short
            Dim Grd_Prd_QTY As Double = 0
            ' Grid rows are 1-based. The row whose index equals BtnAdd.AccessibleDescription is
            ' counted with the new Sale_Qty instead of its stored quantity.
            For J = 1 To GridData.Rows
                If Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(ProdId) And Trim(GridData.Cell(J, ClmNo_BatchNo).Text) = Trim(Barcode) Then
                    If Val(BtnAdd.AccessibleDescription) = J Then
                        Grd_Prd_QTY += Val(Sale_Qty)
                    Else
                        Grd_Prd_QTY += GridData.Cell(J, ClmNo_Qty).DoubleValue
                    End If
                End If
            Next
            ' When billed quantity exceeds stock, 0 is shown. Otherwise the remainder is shown,
            ' e.g. stock 10, billed 4 gives 6.
            If Val(Grd_Prd_QTY) > Val(Org_Qty) Then
                LblAvailQty.Text = 0
            Else
                LblAvailQty.Text = Val(Org_Qty) - Val(Grd_Prd_QTY)
            End If

            ' The larger of the grid total and Sale_Qty is checked. For example, a grid total of 6
            ' and a Sale_Qty of 5 compares 6 with the stock.
            If Val(Grd_Prd_QTY) > Val(Sale_Qty) Then
                Sale_Qty = Val(Grd_Prd_QTY)
            End If

            ' Zero stock reports the product, adding its name and batch only when a name was
            ' passed in.
            If Org_Qty = 0 Or Org_Qty < 0 Then
                If Trim(ProductName) = "" Then
                    Message = "Stock Not Available For " & Kit_Msg & "Product Code: " & Chr(34) & Trim(ProdId) & Chr(34) & "!!!"
                    Title = "Availability Zero!!!"
                Else
                    Message = "Stock Not Available For " & Kit_Msg & "Product: " & vbNewLine & "Code: " & Chr(34) & Trim(ProdId) & Chr(34) & vbNewLine & "Name: " & Chr(34) & Trim(ProductName) & Chr(34) & vbNewLine & "Batch No.: " & Chr(34) & Trim(Barcode) & Chr(34)
                    Title = "Availability Zero!!!"
                End If
            ElseIf Val(Sale_Qty) > Val(Org_Qty) Then
                Title = "Check Availability!!!"
                Message = "Please Adjust Quantity For Product Code: " & Trim(ProdId) & "!!!" & vbNewLine & "Avail.Stock: " & Val(Org_Qty)
            End If

            ' The result depends only on whether a message was built.
            If Trim(Message) = "" Then
                Return True
            Else
                MsgBox(Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ' Reads LblAvailQty, so the figure shown is the one set by the last stock check.
        ToolTip1.SetToolTip(sender, "Stock Status:- " + vbNewLine + _
          "     Product Code: " + Trim(UCase(TxtProdCode.Text)) + vbNewLine + _
          "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " + vbNewLine + _
          "     Product Code: " + Trim(UCase(TxtProdCode.Text)) + vbNewLine + _
          "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.GotFocus
        ' Although named for TxtProdName, this handles LVItem focus. It widens the name box to
        ' LstVwWid while the list has focus.
        TxtProdName.Size = New Size(LstVwWid, 22)
    End Sub

    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.LostFocus
        ' Losing list focus shrinks the box back to LstVwMinWid and hides the payment mode panel.
        TxtProdName.Size = New Size(LstVwMinWid, 22)
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
    End Sub

    ''' <summary>
    ''' Shared by three bank combos. It exits while no value is selected and updates the active bank
    ''' label only when Flag is 1.
    ''' </summary>
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, CmbChqBank.SelectedIndexChanged
        If sender.SelectedValue Is Nothing Then Exit Sub
        If Flag = 1 Then
            LblActvBankName.Text = sender.Text
            Me.ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub


End Class
