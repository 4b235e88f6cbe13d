' Handles input events on a repurchase bill form: it switches product search between barcode and
' product-name entry, recalculates the cash discount and net payable, resets the form when the
' invoice type or C-form option changes, and checks batch stock against quantities already in the
' grid. Check_CurrentStock reads summed stock through MyWs.RetrData and adds up the matching grid
' rows. It sets LblAvailQty and shows a message when stock is zero or too low. The availability
' tooltips read LblAvailQty, so they show whatever value was last written there.
Imports DevComponents.DotNetBar.Controls
Imports FlexCell.Grid
Imports System.Data.SqlClient
Imports NewTexBoxControl
Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Showing the party boxes clears them for fresh entry. Hiding them puts back SoldBy_Name and
    ''' SoldBy as the party.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible Then
            TxtPartyName.Text = "" : TxtPartyCode.Text = ""
        Else
            TxtPartyName.Text = SoldBy_Name
            TxtPartyCode.Text = SoldBy
        End If
    End Sub

    ''' <summary>
    ''' Enter looks up the product with Get_ProductDetail(True, True), and the top-row 3 key adds
    ''' one to Barcode_Counter.
    ''' </summary>
    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Get_ProductDetail(True, True)
        ElseIf e.KeyCode = Keys.D3 Then
            Barcode_Counter = Barcode_Counter + 1
        End If
        ' Runs after every key press, not only after the 3 key, so remarks always show the current
        ' counter.
        TxtRemarks.Text = Barcode_Counter
    End Sub

    ''' <summary>
    ''' Any arrow key toggles the search type, the same as a double-click.
    ''' </summary>
    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Call Set_ProdSearchingType()
        End If
    End Sub

    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Call Set_ProdSearchingType()
    End Sub

    ''' <summary>
    ''' Toggles the type by case-insensitive comparison: "B" (or "b") becomes "P", and any other
    ''' text, blank included, becomes "B".
    ''' </summary>
    Private Sub Set_ProdSearchingType()
        If UCase(TxtSType.Text) = "B" Then
            TxtSType.Text = "P"
        Else
            TxtSType.Text = "B"
        End If
        ' Product details are cleared on every switch, before the new mode's boxes are enabled.
        Call Clear_ProdDtl()
        ' In barcode mode only the barcode box is editable and highlighted, and the item list and
        ' record count are hidden. Product mode reverses the enabled box and the highlight.
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False : TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki : TxtProdName.BackColor = Color.White : LVItem.Visible = False : LblTotalRecords.Visible = False
            TxtProdName.Text = ""
            TxtBarcode.SelectAll() : TxtBarcode.Focus()
        ElseIf UCase(TxtSType.Text) = "P" Then
            TxtProdName.Enabled = True : TxtBarcode.Enabled = False
            TxtBarcode.BackColor = Color.White : TxtProdName.BackColor = Color.Khaki
            TxtBarcode.Text = ""
            TxtProdName.SelectAll() : TxtProdName.Focus()
        End If
    End Sub

    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' The whole recalculation is skipped while CashDis_Status holds any non-blank text.
        If Trim(CashDis_Status) = "" Then
            Dim StkQty As Double
            ' A lone "." is left alone so a decimal can still be typed, and a negative value is
            ' reset to 0.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0 : sender.SelectAll()
                End If
            End If
            ' Writing 0 back into the box raises TextChanged again, and that nested call takes the
            ' Else branch and recalculates the amounts with a zero percent.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0 : sender.text = 0 : sender.SelectAll() : sender.Focus()
            Else
                ' The discount is a rounded percentage of the cash amount but is taken off the
                ' total amount. For example, cash 1250 at 10% gives 125, and a total of 1500 then
                ' gives 1375 net.
                StkQty = Val(TxtCashAmt.Text)
                TxtCashDiscAmt.Text = Math.Round((Val(StkQty) * Val(sender.text)) / 100, 0)
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
            End If
        End If
    End Sub

    Private Sub CmbInvoiceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbInvoiceType.SelectedIndexChanged
        ' Both the invoice type change and the C-form toggle reset the form with the same
        ' arguments.
        Call Reset_Form(True, False, True)
    End Sub

    Private Sub ChkBxCForm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxCForm.CheckedChanged
        Call Reset_Form(True, False, True) : If ChkBxCForm.Checked Then ChkBxCForm.ForeColor = Color.RoyalBlue Else ChkBxCForm.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Returns False only after showing a stock message. An exception shows its message and also
    ''' returns False.
    ''' </summary>
    Private Function Check_CurrentStock(ByVal Sale_Qty As Double, ByVal ProdId As String, ByVal Barcode As String, Optional ByVal PartyCode As String = "", Optional ByVal ProductName As String = "") As Boolean
        Dim CurrStock As Double
        Dim RetStkSql As String, RetStk_Ds As New DataSet, Err_No As String, ErrTitle As String, StkCond As String
        Dim GoodsName As String
        Dim StockQty As Double, CntRw As Short
        Try
            Check_CurrentStock = True
            ' Stock is summed per party code, product and batch, with single quotes doubled inside
            ' each value.
            RetStkSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock From Im_CurrentStock Where FCode='" & Replace(Trim(PartyCode), "'", "''") & "' and ProdId='" & Replace(ProdId, "'", "''") & "' and BatchCode='" & Replace(Barcode, "'", "''") & "' " & StkCond & " Group By ProdId,BatchCode"
            If RetStk_Ds.Tables.Contains("Stock") Then RetStk_Ds.Tables("Stock").Clear()
            MyWs.RetrData(RetStk_Ds, "Stock", RetStkSql, DsnName, UserName, Passw)
            ' No stock row counts as zero stock, and a negative sum is also treated as zero.
            If RetStk_Ds.Tables("Stock").Rows.Count = 0 Then
                CurrStock = 0
            Else
                CurrStock = RetStk_Ds.Tables("Stock").Rows(0)("CurrentStock")
            End If
            If Val(CurrStock) < 0 Then CurrStock = 0
            StockQty = 0
            ' Adds up grid quantities for the same product and batch. The row whose number is
            ' stored in BtnAdd.AccessibleDescription counts Sale_Qty instead of its grid value, so
            ' an edited row uses its new quantity.
            For CntRw = 1 To GridData.Rows
                If Trim(GridData.Cell(CntRw, ClmNo_ProdId).Text) = Trim(ProdId) And Trim(GridData.Cell(CntRw, ClmNo_BatchNo).Text) = Trim(Barcode) Then
                    If Val(BtnAdd.AccessibleDescription) = CntRw Then
                        StockQty = StockQty + Val(Sale_Qty)
                    Else
                        StockQty = StockQty + GridData.Cell(CntRw, ClmNo_Qty).DoubleValue
                    End If
                End If
            Next CntRw
            ' Shown availability is stock minus the grid total, and never drops below zero.
            ' Example: stock 10 with 4 in the grid shows 6. With 12 in the grid it shows 0.
            If Val(StockQty) > Val(CurrStock) Then
                LblAvailQty.Text = 0
            Else
                LblAvailQty.Text = Val(CurrStock) - Val(StockQty)
            End If
            ' Sale_Qty is raised to the grid total when that total is larger, so the check covers
            ' the whole batch. Example: stock 10, another row with 4, and the edited row set to 7
            ' gives a total of 11, which is more than 10, so the user is asked to adjust.
            If Val(StockQty) > Val(Sale_Qty) Then
                Sale_Qty = Val(StockQty)
            End If
            ' Zero stock gets a message that includes the name and batch only when ProductName is
            ' given. Otherwise, a quantity above stock gets the adjust message.
            If CurrStock = 0 Or CurrStock < 0 Then
                If Trim(ProductName) = "" Then
                    Err_No = "Stock Not Available For " & GoodsName & "Product Code: """ & Trim(ProdId) & """!!!"
                    ErrTitle = "Availability Zero!!!"
                Else
                    Err_No = "Stock Not Available For " & GoodsName & "Product: " & vbCrLf & "Code: """ & Trim(ProdId) & """" & vbCrLf & "Name: """ & Trim(ProductName) & """" & vbCrLf & _
                             "Batch No.: """ & Trim(Barcode) & """"
                    ErrTitle = "Availability Zero!!!"
                End If
            ElseIf Val(Sale_Qty) > Val(CurrStock) Then
                ErrTitle = "Check Availability!!!"
                Err_No = "Please Adjust Quantity For Product Code: " & Trim(ProdId) & "!!!" & vbCrLf & "Avail.Stock: " & Val(CurrStock)
            End If

            ' A blank message means the check passed.
            If Trim(Err_No) = "" Then
                Check_CurrentStock = True
            Else
                MsgBox(Err_No, MsgBoxStyle.Critical, ErrTitle)
                Check_CurrentStock = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Check_CurrentStock = False
        End Try
    End Function

    Private Sub LblAvailQty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAvailQty.MouseHover
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & _
                            "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ToolTip1.SetToolTip(sender, "Stock Status:- " & vbCrLf & "     Product Code: " & Trim(UCase(TxtProdCode.Text)) & vbCrLf & _
                             "     Available Stock: " & Val(LblAvailQty.Text))
    End Sub

    ''' <summary>
    ''' Runs on the item list's focus events: it widens the product name box while the list has
    ''' focus, and shrinks it and hides the payment mode panel when focus leaves.
    ''' </summary>
    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.GotFocus
        TxtProdName.Size = New System.Drawing.Size(LstVwWid, 22)
    End Sub

    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVItem.LostFocus
        TxtProdName.Size = New System.Drawing.Size(LstVwMinWid, 22)
        If PnlPayMode.Visible Then PnlPayMode.Visible = False
    End Sub

    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged, CmbDDBank.SelectedIndexChanged, _
                                                                          CmbChqBank.SelectedIndexChanged
        ' Ignored when no value is selected or Flag is not 1. Otherwise the chosen bank name goes
        ' to the active bank label and the combo's tooltip.
        If sender.SelectedValue Is Nothing Or Flag <> 1 Then Exit Sub
        LblActvBankName.Text = sender.Text
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

End Class
