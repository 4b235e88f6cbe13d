' Turns the product entry controls into a row of the bill grid, and lets the user delete a grid
' row or load one back for editing. Add_Product checks stock, takes tax out of the sale price,
' applies the trade discount, multiplies each per-unit figure by the quantity, and writes the row.
' It updates a row that has the same product code and barcode, or else uses a new row. For a new
' row it may open the offer form or load offer sub-products. Each add or delete ends by
' recalculating the invoice totals with Display_InvoiceAmount.
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' ResetControl decides whether Clear_ProdDtl empties the entry controls after the row is
    ''' written. Pass False to keep the controls filled.
    ''' </summary>
    Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)
        Dim ProdBV, ProdCV, ProdPV, ProdRP, TDiscPer, TDiscAmt, ProdVDisc, ProdCommssnAmt, ProdCommssnPer, ProdSalePricePerUnit_AfterTaxRemove, ProdTaxableAmountPerUnit, ProTotalTaxPerUnit As Double
        Dim ProdTaxableAmount, ProdTotalAmt, ProdDP, ProdDP1, ProdSaleDP, ProdQty, ProdFPoint, ProdCGST_Per, ProdCGST_Amt, ProdIGST_Per, ProdIGST_Amt, ProdAmt, ProdTaxPer As Double
        Dim Rw, NoOfRows As Short
        Dim IsEmpty_Flg As Boolean
        Dim OfferPartyCode_ As String

        ' Rw stays 0 unless the search below finds a matching row, and 0 later means a new row is
        ' used.
        Rw = 0
        i = 0
        ProdBV = 0
        ProdCV = 0
        ProdPV = 0
        ProdRP = 0
        ProdCommssnPer = 0
        ProdCommssnAmt = 0
        ProTotalTaxPerUnit = 0
        ProdDP = 0
        ProdVDisc = 0
        ProdSalePricePerUnit_AfterTaxRemove = 0
        ProdCGST_Per = 0
        ProdCGST_Amt = 0
        ProdIGST_Per = 0
        ProdIGST_Amt = 0
        ProdFPoint = 0
        ProdDP1 = 0
        ProdSaleDP = 0
        ProdTaxableAmountPerUnit = 0
        ProdQty = 0
        TDiscPer = 0
        ProdTaxPer = 0
        ProdTaxableAmount = 0
        ProdTotalAmt = 0
        ProdAmt = 0
        TDiscAmt = 0
        TaxType_ = ""

        '------------------------- Is Emplty Prod Code/Prod Name
        IsEmpty_Flg = (Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0)
        If IsEmpty_Flg = True Then Exit Sub

        PnlAddress.Visible = False

        ' Data rows start at 1, so this is the index of the last row. It is used to tell whether
        ' that last row is still blank.
        NoOfRows = GridData.Rows - 1
        ProdDP1 = Val(TxtDP1.Text)
        ProdTaxPer = Val(TxtTaxPer.Text)
        ProdBV = Val(TxtBV.Text)
        ProdCV = Val(TxtCV.Text)
        ProdPV = Val(TxtPV.Text)
        ProdRP = Val(TxtRP.Text)
        TDiscPer = Val(TxtDiscPer.Text)
        ProdSaleDP = Val(TxtDP.Text)
        ProdQty = Val(TxtQty.Text)
        ProdVDisc = Val(TxtVDiscount.Text)
        ProdCommssnPer = Val(TxtCommssn.Text)
        ProdCommssnAmt = Val(TxtCommssnAmt.Text)
        ProdFPoint = Val(TxtFPoint.Text)

        '------------------------- Get Tax Type
        TaxType_ = Trim(UCase(TxtTaxType.Text))
        ProdCGST_Per = Val(TxtCGSTPer.Text)
        ProdCGST_Amt = Val(TxtCGSTAmt.Text)
        ProdIGST_Per = Val(TxtIGSTPer.Text)
        ProdIGST_Amt = Val(TxtIGSTAmt.Text)
        ' An empty or zero quantity becomes 1, so every amount below is for at least one unit.
        If ProdQty <= 0 Then ProdQty = 1

        '------------------------- Find Row If Product Allready Exists
        For i = 1 To GridData.Rows - 1
            ' A row matches only when the code, the barcode in column 7 and a column 33 value
            ' other than "C" all agree. The loop does not stop at the first match, so when several
            ' rows match, the last one is used.
            If Trim(TxtProdCode.Text) = Trim(GridData.Cell(i, ClmNo_ProdId).Text) And Trim(TxtBarcode.Text) = Trim(GridData.Cell(i, 7).Text) And Trim(UCase(GridData.Cell(i, 33).Text)) <> "C" Then
                Rw = i
            End If
        Next

        '------------------------- Check Stock 
        Dim Bch_No As String
        Bch_No = Trim(TxtBarcode.Text)
        ' The batch number from CmbBatchNo replaces the barcode as the batch sent to the stock
        ' check.
        If True = True Then Bch_No = Trim(CmbBatchNo.Text)
        ' When the stock check fails, the quantity is set to 0 and focused for re-entry, and no
        ' row is written.
        If Check_CurrentStock(Val(ProdQty), Trim(TxtProdCode.Text), Trim(Bch_No), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub

        '----------------->> Check Card Refence No
        Dim PaymentMode_ As String : PaymentMode_ = UCase(CmbBillType.SelectedValue)
        ' When the payment mode is "K", card stock must also cover the quantity.
        If Trim(PaymentMode_) = "K" Then
            Dim ChkStkCard As Boolean : ChkStkCard = Check_CardStock(Trim(TxtProdCode.Text), Val(ProdQty))
            If ChkStkCard = False Then
                TxtQty.Text = 0
                TxtQty.SelectAll()
                TxtQty.Focus()
                Exit Sub
            End If
        End If

        '------------------------- set Dp
        ProdDP = Val(ProdSaleDP)

        '------------------------- Calc Taxable amount
        ProdSalePricePerUnit_AfterTaxRemove = (Val(ProdDP) * 100) / (100 + (Val(ProdTaxPer) + Val(ProdCGST_Per) + Val(ProdIGST_Per)))
        ProdTaxableAmountPerUnit = ProdSalePricePerUnit_AfterTaxRemove

        '------------------------->> Calc TDisc & Commssn
        If Val(ProdTaxableAmountPerUnit) > 0 Then
            Dim T As String = ""

            ' The result is split on ";" into discount percent, discount amount, the
            ' commission-as-discount flag and the commission-on code, so it must have at least
            ' four fields.
            T = Calc_ProdCommssnAsTDisc_OR_TDisc("R", Trim(TxtProdCode.Text), Val(GroupId_PinPoint), Val(ProdTaxableAmountPerUnit), Val(TDiscPer), Trim(IsKit_))
            Dim Arr() As String = T.Split(";")
            TDiscPer = Arr(0) : TDiscAmt = Arr(1)
            TxtCmmssnAsTDisc.Text = Arr(2) : TxtCommssnOn.Text = Arr(3)
            TxtDiscPer.Text = Val(TDiscPer) : TxtDiscAmt.Text = Val(TDiscAmt)
            ' With commission-on "A", the discount comes off the tax-inclusive DP, so the per-unit
            ' value goes back to DP here and tax is taken out again after the discount.
            If Trim(TxtCommssnOn.Text) = "A" Then ProdTaxableAmountPerUnit = ProdDP

        End If
        If Val(ProdTaxableAmountPerUnit) >= Val(TDiscAmt) Then ProdTaxableAmountPerUnit = Math.Round(Val(ProdTaxableAmountPerUnit) - Val(TDiscAmt), 2)
        If Trim(TxtCommssnOn.Text) = "A" Then
            ProdTaxableAmountPerUnit = (Val(ProdTaxableAmountPerUnit) * 100) / (100 + (Val(ProdTaxPer) + Val(ProdCGST_Per) + Val(ProdIGST_Per)))
            ProdTaxableAmountPerUnit = Math.Round(ProdTaxableAmountPerUnit, 2)
        End If
        ' Tax is worked out per unit, then multiplied by the quantity and rounded to 2 places. For
        ' example, taxable 100 at 9% for 3 units gives 27.
        ProTotalTaxPerUnit = (Val(ProdTaxableAmountPerUnit) * Val(ProdTaxPer)) / 100 : ProTotalTaxPerUnit = Math.Round(Val(ProTotalTaxPerUnit) * Val(ProdQty), 2)
        TDiscAmt = Math.Round((Val(TDiscAmt) * Val(ProdQty)), 2)
        ProdCGST_Amt = (Val(ProdTaxableAmountPerUnit) * Val(ProdCGST_Per)) / 100 : ProdCGST_Amt = Math.Round(Val(ProdCGST_Amt) * Val(ProdQty), 2)
        ProdIGST_Amt = (Val(ProdTaxableAmountPerUnit) * Val(ProdIGST_Per)) / 100 : ProdIGST_Amt = Math.Round(Val(ProdIGST_Amt) * Val(ProdQty), 2)
        ProdTaxableAmount = Math.Round((Val(ProdTaxableAmountPerUnit) * Val(ProdQty)), 2)
        ProdTotalAmt = Val(ProdTaxableAmount)
        ' The line amount is the taxable total plus all three tax amounts.
        ProdAmt = Math.Round(Val(ProTotalTaxPerUnit) + Val(ProdCGST_Amt) + Val(ProdIGST_Amt) + Val(ProdTotalAmt), 2)

        ' For a new product, a row is appended only when the last row already has a name in column
        ' 2. Otherwise the blank last row is filled.
        If Rw = 0 Then
            If Not GridData.Cell(NoOfRows, 2).Text = "" Then GridData.Rows += 1
            i = GridData.Rows - 1
        Else
            i = Rw
        End If

        With GridData
            .Cell(i, 1).Text = Trim(TxtProdCode.Text) : PProdId = .Cell(i, 1).Text
            .Cell(i, 2).Text = Trim(TxtProdName.Text)
            .Cell(i, 3).Text = Val(TxtMRP.Text)
            .Cell(i, 4).Text = Val(TxtDP.Text)
            .Cell(i, 5).Text = Val(ProdTaxableAmountPerUnit)
            If True Then .Cell(i, 6).Text = Trim(CmbBatchNo.Text)
            .Cell(i, 7).Text = Trim(TxtBarcode.Text)
            .Cell(i, 8).Text = Val(ProdBV)
            .Cell(i, 9).Text = Val(ProdCV)
            .Cell(i, 10).Text = Val(ProdPV)
            .Cell(i, 11).Text = Val(ProdRP)
            .Cell(i, 12).Text = Val(ProdFPoint)
            .Cell(i, ClmNo_Qty).Text = Val(ProdQty)
            .Cell(i, 14).Text = Val(ProdBV) * Val(ProdQty)
            .Cell(i, 15).Text = Val(ProdCV) * Val(ProdQty)
            .Cell(i, 16).Text = Val(ProdPV) * Val(ProdQty)
            .Cell(i, 17).Text = Val(ProdRP) * Val(ProdQty)
            .Cell(i, 18).Text = Val(ProdFPoint) * Val(ProdQty)
            .Cell(i, 19).Text = Val(ProdVDisc)
            .Cell(i, 20).Text = Val(ProdVDisc) * Val(ProdQty)
            .Cell(i, 21).Text = Val(TDiscPer)
            .Cell(i, 22).Text = Val(TDiscAmt)
            .Cell(i, 23).Text = Val(ProdCommssnPer)
            .Cell(i, 24).Text = Val(ProdCommssnAmt)
            .Cell(i, 25).Text = Val(ProdTaxableAmount)
            .Cell(i, 26).Text = Val(ProdTotalAmt)
            .Cell(i, 27).Text = Trim(TaxType_)
            .Cell(i, 30).Text = Val(ProdAmt)
            .Cell(i, 31).Text = Val(ProdDP1)
            .Cell(i, ClmNo_IsKit).Text = Trim(IsKit_)
            .Cell(i, ClmNo_ProdTye).Text = Trim(ProdType_)

            .Cell(i, ClmNo_IsCommssnAsTDisc).Text = Trim(UCase(TxtCmmssnAsTDisc.Text))
            .Cell(i, ClmNo_CommssnOn).Text = Trim(UCase(TxtCommssnOn.Text))
            .Cell(i, ClmNo_IsVoucherProd).Text = Trim(UCase(IsVocherProd_))

            .Cell(i, ClmNo_HSNCode).Text = Trim(TxtHSNCode.Text)
            .Cell(i, ClmNo_UOM).Text = Trim(TxtUOM.Text)

            ' Tax type "CS" keeps the tax rate, its amount and CGST in the row and zeroes IGST.
            ' Any other type keeps IGST and zeroes the other three columns.
            If Trim(UCase(TxtTaxType.Text)) = Trim(UCase("CS")) Then
                .Cell(i, 28).Text = Val(ProdTaxPer)
                .Cell(i, 29).Text = Val(ProTotalTaxPerUnit)
                .Cell(i, ClmNo_CGST).Text = Val(ProdCGST_Per)
                .Cell(i, ClmNo_CGSTAmt).Text = Val(ProdCGST_Amt)
                .Cell(i, ClmNo_IGST).Text = 0
                .Cell(i, ClmNo_IGSTAmt).Text = 0
            Else
                .Cell(i, ClmNo_IGST).Text = Val(ProdIGST_Per)
                .Cell(i, ClmNo_IGSTAmt).Text = Val(ProdIGST_Amt)
                .Cell(i, 28).Text = 0
                .Cell(i, 29).Text = 0
                .Cell(i, ClmNo_CGST).Text = 0
                .Cell(i, ClmNo_CGSTAmt).Text = 0
            End If
        End With

        '------------------------- Reset Data are Assign Null Value
        With GridData
            ' The total-tax column adds all three amounts worked out above.
            .Cell(i, ClmNo_TotalTaxAmt).Text = Val(ProTotalTaxPerUnit) + Val(ProdCGST_Amt) + Val(ProdIGST_Amt)
        End With
        If ResetControl = True Then Clear_ProdDtl()

        LVItem.Visible = False
        LblTotalRecords.Visible = False

        ' The offer state is reset on each add, before any offer is checked.
        OfferBuyerStateCode = 0
        OfferCalc_IGST = False
        OfferInvoiceType = Trim(UCase(SoldBy_Allow_InvoiceType))

        '-------------->> Call Offer
        If 1 = 1 And Rw = 0 Then
            ObjOffer = New FrmOffer
            ' The value from the row's batch-number column is passed to ChkOffer_New together with
            ' the product id and the row index.
            OfferPartyCode_ = GridData.Cell(i, ClmNo_BatchNo).Text
            PQty = GridData.Cell(i, ClmNo_Qty).DoubleValue
            OfferPartyCode = TxtPartyCode.Text
            '---------------------------->> Major OR Same Prod(S)
            If ChkOffer_New(PProdId, OfferPartyCode_, i) = True Then
                If True = True Then
                    OfferFlagForm = 2
                    '------------->> Call Flexible Offer
                    If IsFlexibleOffer = True Then
                        OfferBuyerStateCode = Val(TxtPartyStateCode.Text)
                        OfferCalc_IGST = True
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.MdiParent = FrmMDINew
                        ObjOffer.Show()
                    Else
                        Call Load_OfferSubProd()
                    End If
                    ObjOffer.GridDataDT.Cell(1, 1).SetFocus()
                    GridData.Cell(i + 1, 0).SetFocus()
                End If
            End If
        End If

        ' Totals are recalculated after every successful add, both new rows and updates.
        Call Display_InvoiceAmount()
        Exit Sub
    End Sub
    Private Sub GridData_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.DoubleClick
        Call Edit_ProductQty()
    End Sub
    Private Sub GridData_GotFocus(sender As Object, e As System.EventArgs) Handles GridData.GotFocus
        ' The tooltip shows the code, name and quantity of the row that holds focus.
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ToolTip1.SetToolTip(sender, "Active Row Status:- " & vbNewLine & _
                            "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbNewLine & _
                            "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbNewLine & _
                            "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
        Exit Sub
    End Sub
    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        Dim Flg As Boolean = False
        ' Only Ctrl+Delete deletes, and only after the user confirms.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            Flg = (MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes)
            If Flg = True Then
                Is_ProductDeleting = True
                ActiveRw = GridData.ActiveCell.Row
                ' A row with an offer id above zero is cleared through Clear_OfferProduct by that
                ' id. Any other row deletes just itself.
                Flg = Trim(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue) > 0
                If Flg = True Then
                    Clear_OfferProduct(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text)
                Else
                    GridData.Row(GridData.ActiveCell.Row).Delete()
                End If
                ' After a delete, totals are recalculated, focus goes to the first row's name and
                ' the payment mode is reset.
                Call Display_InvoiceAmount()
                GridData.Focus()
                GridData.Cell(1, 2).SetFocus()
                Call ReSet_Paymode()
            End If
        End If
        ' F3 does the same as double-clicking a row.
        If e.KeyCode = Keys.F3 Then Call Edit_ProductQty()
        Exit Sub
    End Sub
    Private Sub Edit_ProductQty()
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ' A row with an empty barcode in column 7 cannot be edited.
        If Trim(GridData.Cell(ActiveRw, 7).Text) = "" Then Exit Sub
        '---------------------->> CHK KIT/OFFER PROD(not Modify)
        Dim OfferCls As Boolean : OfferCls = ((Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "Y" Or Not Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) = "P") And (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "" Or Not Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) = ""))
        If OfferCls = True Or GridData.Cell(ActiveRw, ClmNo_IsKit).BackColor = Color.Red Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!")
            BtnAdd.Focus()
            Exit Sub
        End If
        ' The edited row index is stored on BtnAdd. The product is reloaded by barcode, and then
        ' the row's batch and quantity are restored. On re-add, Add_Product finds the same row by
        ' code and barcode and overwrites it.
        BtnAdd.AccessibleDescription = ActiveRw
        TxtBarcode.Text = Trim(GridData.Cell(ActiveRw, 7).Text)
        BtnAdd.Text = "  A&DD"
        Call Get_ProductDetail(True, True)
        CmbBatchNo.Text = Trim(GridData.Cell(ActiveRw, ClmNo_BatchNo).Text)
        TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue
        TxtQty.SelectAll()
        TxtQty.Focus()
        Exit Sub
    End Sub
    Private Sub BtnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        ' Calls Reset_Form with the arguments True, False and True.
        Call Reset_Form(True, False, True)
    End Sub
End Class
