' Adds or updates one bill line in GridData from the product-entry controls. It checks stock, and
' card stock for bill type "K", then works out commission, auto discount, tax-exclusive net price
' and per-line tax, CGST and IGST amounts, and writes them into fixed grid columns. For a newly
' added line it then checks offers, which either opens FrmOffer or loads offer sub-products, and
' finally refreshes invoice totals through Display_InvoiceAmount. Grid handlers start a quantity
' edit on double-click or F3 and delete rows on Ctrl+Delete. BtnAdd's caption serves as the
' add-or-replace mode shared between Edit_ProductQty and Add_Product.
Imports System.Math
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' ResetControl decides whether Clear_ProdDtl empties the entry controls after the row is
    ''' written.
    ''' </summary>
    Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)
        IsFlexibleOffer = False
        Dim TotalRows As Int16 = 0, EditRow As Int16 = 0, DiplayRowAmount_Disc As Double = 0
        Dim MRP_ As Double = 0, BV_ As Double = 0, CV_ As Double = 0, PV_ As Double = 0, RP_ As Double = 0, _
            DP_ As Double = 0, DiscPer_ As Double = 0, Qty_ As Double = 0, PerProdDiscAmt As Double = 0, _
            Commssn_ As Double = 0, CommssnAmt_ As Double = 0
        Dim FPoint_ As Double = 0, VDisc_ As Double = 0, VDiscAmt_ As Double = 0, TaxPer_ As Double = 0, _
            TaxAmt_ As Double = 0, NetDP_ As Double = 0, NetDPAmt_ As Double = 0
        Dim CGSTPer_ As Double = 0, CGSTAmt_ As Double = 0, IGSTPer_ As Double = 0, IGSTAmt_ As Double = 0, _
            Disc_ As Double = 0, DiscAmt_ As Double = 0, GetAutoProdTDiscAmt As Double = 0
        TaxType_ = ""
        ' A blank code or name, or a negative quantity or MRP, makes the whole method do nothing.
        ' Val turns non-numeric text into 0, so a quantity of 0 passes here and is raised to 1
        ' below.
        If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0 Then
        Else
            TotalRows = GridData.Rows - 1
            TaxPer_ = Val(TxtTaxPer.Text)
            BV_ = Val(TxtBV.Text) : CV_ = Val(TxtCV.Text) : PV_ = Val(TxtPV.Text)
            RP_ = Val(TxtRP.Text) : DiscPer_ = Val(TxtDiscPer.Text) : DP_ = Val(TxtDP.Text)
            Qty_ = Val(TxtQty.Text)
            VDiscAmt_ = Val(TxtVDiscount.Text) : Commssn_ = Val(TxtCommssn.Text)
            CommssnAmt_ = Val(TxtCommssnAmt.Text) : FPoint_ = Val(TxtFPoint.Text)
            TaxType_ = Trim(UCase(TxtTaxType.Text))
            CGSTPer_ = Val(TxtCGSTPer.Text) : CGSTAmt_ = Val(TxtCGSTAmt.Text)
            IGSTPer_ = Val(TxtIGSTPer.Text) : IGSTAmt_ = Val(TxtIGSTAmt.Text)
            If Qty_ <= 0 Then Qty_ = 1
            ' Looks for an existing row with the same product code and barcode whose column 32 is
            ' not "C". In normal add mode the existing quantity is added to the new one, so
            ' re-adding 3 onto a row holding 2 writes 5. When the caption is "  A&DD" (set by
            ' Edit_ProductQty), the typed quantity replaces it. If several rows match, the last
            ' one becomes EditRow.
            For i = 1 To GridData.Rows - 1
                If Trim(TxtProdCode.Text) = Trim(GridData.Cell(i, ClmNo_ProdId).Text) And _
                 Trim(TxtBarcode.Text) = Trim(GridData.Cell(i, 7).Text) And _
                 Trim(UCase(GridData.Cell(i, 32).Text)) <> "C" Then
                    EditRow = i : If BtnAdd.Text <> "  A&DD" Then Qty_ += GridData.Cell(i, ClmNo_Qty).DoubleValue
                End If
            Next
            Dim BarCode As String = Trim(TxtBarcode.Text)

            ' The stock check is keyed on the batch number combo text, which always replaces the
            ' barcode here.
            If True Then BarCode = Trim(CmbBatchNo.Text)

            'Checking Stock Qty(in Case of Non Offer Product)
            If Check_CurrentStock(Val(Qty_), Trim(TxtProdCode.Text), Trim(BarCode), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then
                TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
            End If
            If Trim(UCase(CmbBillType.SelectedValue)) = "K" Then
                If Not Check_CardStock(Trim(TxtProdCode.Text), Val(Qty_)) Then
                    TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
                End If
            End If
            ' The per-unit amount starts at DP and is reduced by the commission share. For
            ' example, DP 200 with commission 10 gives a 20 per unit share, CommssnAmt_ 60 for
            ' quantity 3, and a unit amount of 180.
            DiplayRowAmount_Disc = Val(DP_)
            If Val(Commssn_) > 0 Then
                DiplayRowAmount_Disc = Val(DP_) * Val(Commssn_) / 100 : DiplayRowAmount_Disc = Round(DiplayRowAmount_Disc, 2)
                CommssnAmt_ = Round(Val(DiplayRowAmount_Disc) * Val(Qty_), 2)
                DiplayRowAmount_Disc = Val(DP_) - Val(DiplayRowAmount_Disc)
            End If

            'AUTO PRODUCT DISCOUNT CALCULATION CHECK.....
            PerProdDiscAmt = DiplayRowAmount_Disc
            If Val(PerProdDiscAmt) > 0 Then
                Dim GetAutoProdTDisc As String = ""
                ' The result is a semicolon string of four fields: discount percent, per-unit
                ' discount amount, a commission-as-discount value and a commission-on code. All
                ' four are pushed back into the entry text boxes.
                GetAutoProdTDisc = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), Val(TxtPartyGroupId.Text), Val(PerProdDiscAmt), Val(DiscPer_), Trim(IsKit_))
                Dim GetAutoProdTDiscAry() As String
                GetAutoProdTDiscAry = GetAutoProdTDisc.Split(";")
                DiscPer_ = GetAutoProdTDiscAry(0)
                GetAutoProdTDiscAmt = GetAutoProdTDiscAry(1)
                TxtCmmssnAsTDisc.Text = GetAutoProdTDiscAry(2)
                TxtCommssnOn.Text = GetAutoProdTDiscAry(3)
                TxtDiscPer.Text = Val(DiscPer_)
                TxtDiscAmt.Text = Val(GetAutoProdTDiscAmt)
            End If
            ' The unit discount is subtracted only when it does not exceed the unit amount, so
            ' PerProdDiscAmt never goes negative here.
            If Val(PerProdDiscAmt) >= Val(GetAutoProdTDiscAmt) Then PerProdDiscAmt = Round(Val(PerProdDiscAmt) - Val(GetAutoProdTDiscAmt), 2)
            ' The tax-inclusive unit price is converted to a taxable value by dividing by 100 plus
            ' all three rates. For example, 180 at a combined 18% gives 180*100/118 = 152.54. Only
            ' when the commission-on code is "A" or "P" is the discounted amount used and rounded
            ' at this point.
            If Trim(TxtCommssnOn.Text) = "A" Or Trim(TxtCommssnOn.Text) = "P" Then
                PerProdDiscAmt = Round(Val(PerProdDiscAmt) * 100 / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_))), 2)
                NetDPAmt_ = PerProdDiscAmt
            Else
                NetDPAmt_ = Val(DiplayRowAmount_Disc) * 100 / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))
            End If
            ' The per-unit discount becomes a line amount, for example 20 * 3 = 60.
            GetAutoProdTDiscAmt = Round(Val(GetAutoProdTDiscAmt) * Val(Qty_), 2)
            ' Each tax is computed per unit from the net value, then multiplied by quantity and
            ' rounded. For example, 152.54 at 9% is 13.7286, which for quantity 3 gives 41.19.
            TaxAmt_ = Val(NetDPAmt_) * Val(TaxPer_) / 100
            TaxAmt_ = Round(Val(TaxAmt_) * Val(Qty_), 2)
            CGSTAmt_ = Val(NetDPAmt_) * Val(CGSTPer_) / 100
            CGSTAmt_ = Round(Val(CGSTAmt_) * Val(Qty_), 2)
            IGSTAmt_ = Val(NetDPAmt_) * Val(IGSTPer_) / 100
            IGSTAmt_ = Round(Val(IGSTAmt_) * Val(Qty_), 2)
            ' DiscAmt_ and Disc_ both hold the line's taxable value, and the row total adds all
            ' three tax amounts to it.
            DiscAmt_ = Round(Val(NetDPAmt_) * Val(Qty_), 2) : Disc_ = Val(DiscAmt_)
            Dim RowTotalAmt_ As Double = Round(Val(TaxAmt_) + Val(CGSTAmt_) + Val(IGSTAmt_) + Val(Disc_), 2)
            ' A new line reuses the last grid row when its name column is empty; otherwise a row
            ' is appended. From here on, i is the row being written.
            If EditRow = 0 Then
                If GridData.Cell(TotalRows, 2).Text <> "" Then GridData.Rows += 1
                i = GridData.Rows - 1
            Else : i = EditRow
            End If
            ' Rounding happens only after the taxes were computed, so in the non-"A"/"P" case they
            ' were calculated from the unrounded net value.
            NetDPAmt_ = Round(NetDPAmt_, 2)

            GridData.Cell(i, ClmNo_ProdId).Text = Trim(TxtProdCode.Text) : GridData.Cell(i, 2).Text = Trim(TxtProdName.Text)
            GridData.Cell(i, 3).Text = Val(TxtMRP.Text) : GridData.Cell(i, 4).Text = Val(TxtDP.Text)
            GridData.Cell(i, 5).Text = Val(NetDPAmt_)
            GridData.Cell(i, ClmNo_BatchNo).Text = Trim(CmbBatchNo.Text)
            GridData.Cell(i, 7).Text = Trim(TxtBarcode.Text) : GridData.Cell(i, 8).Text = Val(BV_)
            GridData.Cell(i, 9).Text = Val(CV_) : GridData.Cell(i, 10).Text = Val(PV_)
            GridData.Cell(i, 11).Text = Val(RP_) : GridData.Cell(i, 12).Text = Val(FPoint_)
            ' Columns 14 to 18 and 20 hold the per-unit points and values multiplied by quantity.
            GridData.Cell(i, ClmNo_Qty).Text = Val(Qty_) : GridData.Cell(i, 14).Text = Val(BV_) * Val(Qty_)
            GridData.Cell(i, 15).Text = Val(CV_) * Val(Qty_) : GridData.Cell(i, 16).Text = Val(PV_) * Val(Qty_)
            GridData.Cell(i, 17).Text = Val(RP_) * Val(Qty_) : GridData.Cell(i, 18).Text = Val(FPoint_) * Val(Qty_)
            GridData.Cell(i, 19).Text = Val(VDiscAmt_) : GridData.Cell(i, 20).Text = Val(VDiscAmt_) * Val(Qty_)
            GridData.Cell(i, 21).Text = Val(DiscPer_) : GridData.Cell(i, 22).Text = Val(GetAutoProdTDiscAmt)
            GridData.Cell(i, 23).Text = Val(Commssn_) : GridData.Cell(i, 24).Text = Val(CommssnAmt_)
            GridData.Cell(i, 25).Text = Val(DiscAmt_) : GridData.Cell(i, 26).Text = Val(Disc_)
            GridData.Cell(i, 27).Text = Trim(TaxType_) : GridData.Cell(i, 30).Text = Val(RowTotalAmt_)
            GridData.Cell(i, ClmNo_IsKit).Text = Trim(IsKit_)
            GridData.Cell(i, ClmNo_ProdTye).Text = Trim(ProdType_) : GridData.Cell(i, 35).Text = Trim(UCase(TxtCmmssnAsTDisc.Text))
            GridData.Cell(i, 36).Text = Trim(UCase(TxtCommssnOn.Text)) : GridData.Cell(i, ClmNo_HSNCode).Text = Trim(TxtHSNCode.Text)
            GridData.Cell(i, ClmNo_UOM).Text = Trim(TxtUOM.Text)
            ' Tax type "CS" keeps the tax and CGST columns and zeroes the IGST columns. Any other
            ' type keeps IGST and zeroes the tax and CGST columns.
            If Trim(UCase(TxtTaxType.Text)) = Trim(UCase("CS")) Then
                GridData.Cell(i, 28).Text = Val(TaxPer_) : GridData.Cell(i, 29).Text = Val(TaxAmt_)
                GridData.Cell(i, ClmNo_CGST).Text = Val(CGSTPer_) : GridData.Cell(i, ClmNo_CGSTAmt).Text = Val(CGSTAmt_)
                GridData.Cell(i, ClmNo_IGST).Text = 0 : GridData.Cell(i, ClmNo_IGSTAmt).Text = 0
            Else
                GridData.Cell(i, ClmNo_IGST).Text = Val(IGSTPer_) : GridData.Cell(i, ClmNo_IGSTAmt).Text = Val(IGSTAmt_)
                GridData.Cell(i, 28).Text = 0 : GridData.Cell(i, 29).Text = 0
                GridData.Cell(i, ClmNo_CGST).Text = 0 : GridData.Cell(i, ClmNo_CGSTAmt).Text = 0
            End If
            ' The total tax column sums all three computed amounts whichever tax type applies.
            GridData.Cell(i, ClmNo_TotalTaxAmt).Text = Val(TaxAmt_) + Val(CGSTAmt_) + Val(IGSTAmt_)
            If ResetControl Then Clear_ProdDtl()

            ' These shared offer values are reset on every add, including edits.
            OfferBuyerStateCode = 0 : OfferCalc_IGST = False
            OfferInvoiceType = Trim(UCase(CmbInvoiceType.SelectedValue))
            ' Offers are checked only for newly added lines. Before ChkOffer_New runs, the row's
            ' product, quantity, party and this form are published through shared variables.
            If EditRow = 0 Then
                ObjOffer = New FrmOffer
                ObjBilling = Me
                Dim OfferBatchNo As String = GridData.Cell(i, ClmNo_BatchNo).Text
                PProdId = GridData.Cell(i, ClmNo_ProdId).Text
                PQty = GridData.Cell(i, ClmNo_Qty).DoubleValue
                OfferPartyCode = TxtPartyCode.Text
                If ChkOffer_New(PProdId, OfferBatchNo, i) Then
                    If True Then
                        OfferFlagForm = 1
                        ' IsFlexibleOffer is cleared at the top of Add_Product, so this branch
                        ' runs only if it becomes True during this call. It opens FrmOffer as an
                        ' MDI child with IGST calculation on, using the party's state code.
                        If IsFlexibleOffer Then
                            OfferBuyerStateCode = Val(TxtPartyStateCode.Text) : OfferCalc_IGST = True
                            ObjOffer.StartPosition = FormStartPosition.CenterScreen : ObjOffer.MdiParent = FrmMDINew : ObjOffer.Show()
                            ObjOffer.GridDataDT.Cell(1, 1).SetFocus()
                        Else
                            Load_OfferSubProd()
                        End If
                        ' Focus moves to the row after the one just written.
                        GridData.Cell(i + 1, 0).SetFocus()
                    End If
                End If
            End If
            Display_InvoiceAmount()
        End If
    End Sub
    Private Sub GridData_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.DoubleClick
        Edit_ProductQty()
    End Sub
    ''' <summary>
    ''' Records the active cell for the other handlers and shows its product code, name and quantity
    ''' as a tooltip.
    ''' </summary>
    Private Sub GridData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridData.GotFocus
        ActiveRw = GridData.ActiveCell.Row : ActiveCls = GridData.ActiveCell.Col
        ToolTip1.SetToolTip(sender, "Active Row Status:- " & vbCrLf & _
                            "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbCrLf & _
                            "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbCrLf & _
                            "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
    End Sub
    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        ' Ctrl+Delete asks for confirmation. The totals refresh and focus reset run even when the
        ' answer is No.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                Is_ProductDeleting = True
                ActiveRw = GridData.ActiveCell.Row : ActiveCls = GridData.ActiveCell.Col
                ' A row carrying an offer UID above 0 is removed through Clear_OfferProduct with
                ' that UID; any other row deletes only itself. Is_ProductDeleting is not cleared
                ' in this handler.
                If Trim(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue) > 0 Then Clear_OfferProduct(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text) Else : GridData.Row(GridData.ActiveCell.Row).Delete()
            End If
            Display_InvoiceAmount()
            GridData.Focus() : GridData.Cell(1, 2).SetFocus()
        End If
        If e.KeyCode = Keys.F3 Then Edit_ProductQty()
    End Sub
    ''' <summary>
    ''' Rows with an empty barcode column are ignored.
    ''' </summary>
    Private Sub Edit_ProductQty()
        ActiveRw = GridData.ActiveCell.Row : ActiveCls = GridData.ActiveCell.Col
        If Trim(GridData.Cell(ActiveRw, 7).Text) = "" Then Exit Sub
        TxtBarcode.Text = Trim(GridData.Cell(ActiveRw, 7).Text)
        ' And binds tighter than Or here. A row is blocked when its IsKit cell is red, or when it
        ' is a kit or a non-"P" type and also has an empty kit flag or a non-empty type. For
        ' example, kit "N" with type "P" passes, while kit "Y" with type "P" is refused.
        If (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "Y" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "P") And _
            (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "") Or _
            GridData.Cell(ActiveRw, ClmNo_IsKit).BackColor = Color.Red Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!") : BtnAdd.Focus() : Exit Sub
        End If
        ' Reloads product details for the barcode, then restores the row's quantity and batch. The
        ' caption change puts Add_Product into replace mode, so the next add overwrites the
        ' quantity instead of adding to it.
        Get_ProductDetail(True, True)
        TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue
        CmbBatchNo.Text = Trim(GridData.Cell(ActiveRw, ClmNo_BatchNo).Text)
        TxtQty.SelectAll() : TxtQty.Focus()
        BtnAdd.Text = "  A&DD"
    End Sub
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Reset_Form(True, True)
    End Sub
End Class
