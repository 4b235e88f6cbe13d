' Works out a bill line's prices and taxes on the discount bill form. Get_ProductDetail resolves a
' barcode or product code against the cached DataSet tables (Mstr_DS) and fills the line fields
' with price, points and a tax rate. Calculate_AmountQtyWise then backs tax out of the
' tax-inclusive DP and scales the per-unit figures by quantity. The form's text boxes carry the
' values between the two steps, along with shared fields such as InvoiceType_, TaxType_, IsKit_
' and ProdType_.
Imports System.Data
Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        ' Val reads non-numeric or empty text as 0, so a blank quantity box still reaches the
        ' calculation, with quantity 0.
        Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text))

    End Sub

    ''' <summary>
    ''' The DP passed in is tax-inclusive and per unit, and only the amount fields are multiplied by
    ''' the quantity. For example, with no commission or discount, DP 118, tax 18 and quantity 2
    ''' give a rate of 118*100/118 = 100 and a unit tax of 18. That yields TxtTaxAmt 36, TxtAmt 200
    ''' and TxtTotalAmt 236.
    ''' </summary>
    Public Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double)
        Dim DPNet As Double
        Dim RateExcldDP As Double
        Dim TaxAmt As Double
        Dim DiscAmt As Double
        ' A negative quantity becomes 1, but zero is kept and produces zero amounts.
        If Val(Qty_) < 0 Then Qty_ = 1
        RateExcldDP = 0
        DPNet = 0
        DiscAmt = 0
        TaxAmt = 0

        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)
        TxtCommssnAmt.Text = 0
        TxtDiscAmt.Text = 0
        TxtTaxAmt.Text = 0
        ' Writing the box normalised by Val, such as "-3" becoming "1", raises TxtQty_TextChanged
        ' again when the text differs. That second pass writes the same text, so the recursion
        ' stops there.
        TxtQty.Text = Val(Qty_)
        DPNet = Val(DP_)
        If 0 And Val(CmmssnPer_) > 0 Then
            DPNet = Math.Round(Val(DP_) * Val(CmmssnPer_) / 100, 2)
            TxtCommssnAmt.Text = Math.Round(Val(DPNet) * Val(Qty_), 2)
            DPNet = Val(DP_) - Val(DPNet)
        End If
        ' Removes the tax from the tax-inclusive price: rate = DPNet * 100 / (100 + tax%).
        RateExcldDP = Val(DPNet) * 100 / (100 + Val(TaxPer_))
        If 0 And Val(TDiscPer_) > 0 Then
            DiscAmt = Val(RateExcldDP) * (Val(TDiscPer_)) / 100
            TxtDiscAmt.Text = Math.Round(Val(DiscAmt) * Val(Qty_), 2)
        End If
        ' DiscAmt is still 0 unless the discount block above ran, so this usually just rounds the
        ' rate to 2 places.
        RateExcldDP = Math.Round(Val(RateExcldDP) - Val(DiscAmt), 2)
        TxtTaxExcldDP.Text = Val(RateExcldDP)
        TaxAmt = Val(RateExcldDP) * Val(TaxPer_) / 100
        TxtTaxAmt.Text = Math.Round(Val(TaxAmt) * Val(Qty_), 2)
        TxtAmt.Text = Math.Round(Val(RateExcldDP) * Val(Qty_), 2)
        ' The discount was already taken off the unit rate, so the discount-less amount equals
        ' TxtAmt.
        TxtDiscLessAmt.Text = Math.Round(Val(TxtAmt.Text), 2)
        ' The total is built from the already rounded tax and amount texts, so it is their exact
        ' sum.
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtAmt.Text), 2)
    End Sub

    ''' <summary>
    ''' Search_ByBarcode = True finds the product through TxtBarcode; False uses the code already in
    ''' TxtProdCode. Any failure jumps to FoundMsg, which shows ProdMsg under the Message caption
    ''' and clears the line.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True)
        Dim ProdCode As String
        Dim MRP As Double = "0"
        Dim DP As Double
        Dim Counter As Double
        Dim RowCtr As Double
        Dim PriceQuery As String
        Dim ProductQry As String
        Dim TaxQry As String
        Dim PvtDP As Double
        Dim DP1 As String
        Dim VatApplicableStatus As String
        Dim ActTaxAmt As Double
        Dim BV, CV, RP, PV As Double
        Dim IsDiscount As String = "N"
        Dim Discount As Double
        Dim iCtr As Short
        Dim Commssn As Double
        Dim RateExcldDP As Double
        Dim DiscAmt As Double
        Dim Message As String
        Dim QtyToAdjust As Double
        Dim ProdMsg As String
        Dim StateCode As Double
        Dim iQty As String = "0"
        Dim BatchWiseRow() As DataRow
        Dim IsCardIssue As String = "N"
        Dim IsVProd As String = "N"
        Dim VDisc As Double
        Dim FPoint As Double
        Dim SoldByStateCode As String
        Dim BarcodeNo As String
        Dim ActiveStatus As String
        Dim ExpDate As Date
        Dim MfgDate As Date
        Dim CalcKitRate_ As String = "Y"
        ' This is a shared field, later used to force tax type T and a zero tax rate on type S
        ' invoices.
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue))
        ProductQry = ""
        Counter = 0
        RowCtr = 0
        ActTaxAmt = 0
        TaxQry = ""
        PriceQuery = ""
        ProdCode = ""
        ProdMsg = ""
        BarcodeNo = ""
        TaxType_ = ""
        VatApplicableStatus = ""
        Message = "Blank!!!"
        BV = 0
        CV = 0
        PV = 0
        RP = 0
        Commssn = 0
        StateCode = 0
        DP = 0
        RateExcldDP = 0
        PvtDP = 0
        Discount = 0
        DiscAmt = 0
        FPoint = 0
        VDisc = 0
        DP1 = 0
        SoldByStateCode = 0
        SoldByStateCode = Val(ModuleFun.SoldByStateCode)
        IsKit_ = "N"
        ProdType_ = "P"
        Try
            StateCode = Val(TxtPartyStateCode.Text)
            ' In barcode entry mode (TxtSType "B") an empty barcode is refused before any lookup.
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                ProdMsg = "Please Enter Barcode."
                GoTo FoundMsg
            End If
            If Search_ByBarcode = True Then
                ' Single quotes are doubled so the barcode cannot break the DataTable.Select
                ' filter expression.
                PriceQuery = "ActiveStatus='Y' And Barcode='" & Replace(Trim(TxtBarcode.Text), "'", "''") & "'"
                BatchWiseRow = Mstr_DS.Tables("M_BarcodeMaster").Select(PriceQuery)
                If UBound(BatchWiseRow) = -1 Then
                    ProdMsg = "Barcode Not Found!!!"
                    GoTo FoundMsg
                Else
                    ' Only the first active row carrying this barcode supplies the product id.
                    ProdCode = BatchWiseRow(Counter)("ProdId")
                    TxtProdCode.Text = ProdCode
                End If
            End If
            ProductQry = "ActiveStatus='Y' And ProdId ='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'"
            ' The tax row is keyed by the seller's state code, not the party's; the party state
            ' only chooses which rate column is read.
            TaxQry = "ActiveStatus='Y' And ProdCode ='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "' And StateCode='" & Val(SoldByStateCode) & "'"
            BatchWiseRow = Mstr_DS.Tables("M_ProductMaster").Select(ProductQry)
            If UBound(BatchWiseRow) = -1 Then
                ProdMsg = "Product Detail Not Found!!!"
                GoTo FoundMsg
            Else
                ' Products flagged IsVProd "N" are rejected for this bill.
                IsVProd = BatchWiseRow(Counter)("IsVProd")
                If Trim(UCase(IsVProd)) = "N" Then
                    ProdMsg = "Product Not Allowed."
                    Message = "Not Allowed!!!"
                    GoTo FoundMsg
                End If
                TxtProdCode.Text = BatchWiseRow(Counter)("ProdId")
                TxtProdName.Text = BatchWiseRow(Counter)("ProductName")
                IsCardIssue = BatchWiseRow(Counter)("IsCardIssue")
                CalcKitRate_ = BatchWiseRow(Counter)("CalcKitRate")
                ' A product flagged IsCardIssue "Y" counts as a kit, and its product type is then
                ' overridden to "K".
                IsKit_ = Trim(UCase(IsCardIssue))
                ProdType_ = Trim(UCase(BatchWiseRow(Counter)("ProductType")))
                If Trim(UCase(IsKit_)) = "Y" Then ProdType_ = "K"
                TaxType_ = BatchWiseRow(Counter)("TaxType")
                BV = BatchWiseRow(Counter)("BV")
                CV = BatchWiseRow(Counter)("CV")
                PV = BatchWiseRow(Counter)("PV")
                RP = BatchWiseRow(Counter)("RP")
                Commssn = BatchWiseRow(Counter)("ProdCommssn")
                Discount = BatchWiseRow(Counter)("Discount")
                IsDiscount = BatchWiseRow(Counter)("IsDiscount")
                VDisc = BatchWiseRow(Counter)("VDiscount")
                FPoint = BatchWiseRow(Counter)("FundPoint")
                ' Type S invoices force tax type T; otherwise a blank type defaults to V.
                If InvoiceType_ = "S" Then TaxType_ = "T"
                If TaxType_ = "" Then TaxType_ = "V"
                TaxType_ = UCase(TaxType_)
                ' ProductQry filters on ProdId, so this returns every active batch row of the
                ' product from the barcode table.
                BatchWiseRow = Mstr_DS.Tables("M_BarcodeMaster").Select(ProductQry)
                If UBound(BatchWiseRow) = -1 Then
                    ProdMsg = "Barcode Not Found!!!"
                    GoTo FoundMsg
                Else
                    iCtr = 0
                    ' In barcode mode every batch is scanned, and any batch flagged IsExpired "Y"
                    ' whose expiry is before the server date aborts the entry, even if it is not
                    ' the scanned batch. The yyyy-MM-dd strings compare in date order.
                    If UCase(TxtSType.Text) = "B" Then
                        For RowCtr = 0 To UBound(BatchWiseRow)
                            BarcodeNo = BatchWiseRow(RowCtr)("Barcode")
                            ActiveStatus = BatchWiseRow(RowCtr)("IsExpired")
                            MfgDate = BatchWiseRow(RowCtr)("MfgDate")

                            ExpDate = BatchWiseRow(RowCtr)("ExpDate")
                            If UCase(Trim(ActiveStatus)) = "Y" Then
                                If Format(ExpDate, "yyyy-MM-dd") < Format(ModuleFun.ServerDate, "yyyy-MM-dd") Then
                                    ProdMsg = "Batch has been Expired."
                                    ProdMsg = ProdMsg & vbCrLf & " on dated: " & Format(ExpDate, "dd-MMM-yyyy")
                                    Message = "Expired!!! "
                                    GoTo FoundMsg
                                End If
                            End If
                            If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(BarcodeNo)) Then
                                ' The last batch whose barcode matches is used; if none match,
                                ' iCtr stays 0 and the first batch supplies the price.
                                iCtr = RowCtr
                            End If
                        Next
                    End If


                    TxtBarcode.Text = BatchWiseRow(iCtr)("Barcode")
                    TxtPurRate.Text = BatchWiseRow(iCtr)("PRate")
                    MRP = BatchWiseRow(iCtr)("MRP")
                    TxtMRP.Text = Val(MRP)
                    DP = BatchWiseRow(iCtr)("DP")
                    DP1 = BatchWiseRow(iCtr)("DP1")
                    ' Batch-level points replace the product-level values read above.
                    BV = BatchWiseRow(iCtr)("BV")
                    CV = BatchWiseRow(iCtr)("CV")
                    PV = BatchWiseRow(iCtr)("PV")
                    RP = BatchWiseRow(iCtr)("RP")

                    If IsPreferCustomer = True Then
                        DP = Val(DP1)
                    End If

                    ' Kits whose CalcKitRate is "N" are priced at 0.
                    If Trim(UCase(IsCardIssue)) = "Y" And Trim(UCase(CalcKitRate_)) = "N" Then
                        DP = 0
                    End If
                    PvtDP = Val(DP)
                    TxtDP.Text = Val(DP)
                    QtyToAdjust = 1
                    ' The button caption is compared exactly, leading spaces included; only that
                    ' caption passes 0 to the stock check instead of 1.
                    If BtnAdd.Text = "  A&DD" Then QtyToAdjust = 0

                    ' When the stock check fails, the routine leaves without a message or clearing
                    ' the line, with quantity 0 and focus on the quantity box.
                    If Not Check_CurrentStock(Val(QtyToAdjust), Trim(TxtProdCode.Text), _
                    Trim(TxtBarcode.Text), Trim(SoldBy)) Then
                        TxtQty.Text = 0
                        TxtQty.SelectAll()
                        TxtQty.Focus()
                        Exit Sub
                    Else
                        iQty = "1"
                    End If

                    BatchWiseRow = Mstr_DS.Tables("M_TaxMaster").Select(TaxQry)
                    If UBound(BatchWiseRow) = -1 Then
                        ProdMsg = "Tax Not Registered!!!"
                        GoTo FoundMsg
                    End If

                    ' Rate choice: a checked C-form box uses WithCForm with type F; otherwise tax
                    ' type S uses STax. Otherwise a party state of 0 counts as the seller's state,
                    ' the same state uses VATTax, and a different state uses CSTTax with type C.
                    ' For example, seller state 7 and party state 9 read CSTTax.
                    If ChkBxCForm.Checked = True Then
                        ActTaxAmt = BatchWiseRow(Counter)("WithCForm")
                        TaxType_ = "F"
                    Else
                        If UCase(Trim(TaxType_)) = "S" Then
                            ActTaxAmt = BatchWiseRow(Counter)("STax")
                        Else
                            If Val(StateCode) = 0 Then StateCode = Val(SoldByStateCode)
                            If Val(StateCode) = Val(SoldByStateCode) Then
                                ActTaxAmt = BatchWiseRow(Counter)("VATTax")
                            Else
                                ActTaxAmt = BatchWiseRow(Counter)("CSTTax")
                                TaxType_ = "C"
                            End If
                        End If
                    End If
                    ' Type S invoices carry no tax, whatever rate and type were chosen above.
                    If InvoiceType_ = "S" Then
                        ActTaxAmt = 0
                    End If
                    TxtBV.Text = Val(BV)
                    TxtCV.Text = Val(CV)
                    TxtPV.Text = Val(PV)
                    TxtRP.Text = Val(RP)
                    TxtTaxPer.Text = Val(ActTaxAmt)
                    TxtFPoint.Text = Val(FPoint)
                    TxtVDiscount.Text = Val(VDisc)
                    TxtTaxType.Text = Trim(UCase(TaxType_))
                    ' TxtDP and TxtTaxPer are written before the quantity, so a TextChanged
                    ' recalculation triggered here uses the new price and rate.
                    TxtQty.Text = Val(iQty)
                    TxtDP1.Text = Val(DP1)
                    PvtDP = Val(DP)

                    If 0 And Val(Commssn) > 0 Then
                        PvtDP = Math.Round(Val(DP) * Val(Commssn) / 100, 2)
                        TxtCommssnAmt.Text = Math.Round(Val(PvtDP), 2)
                        TxtCommssn.Text = Val(Commssn)
                    Else
                        TxtCommssn.Text = 0
                    End If

                    ' This gives the same per-unit tax-exclusive rate as Calculate_AmountQtyWise,
                    ' but without multiplying by quantity.
                    RateExcldDP = Val(PvtDP) * 100 / (100 + Val(ActTaxAmt))

                    If 0 And Val(Discount) > 0 Then
                        DiscAmt = Val(RateExcldDP) * (Val(Discount)) / 100
                        TxtDiscAmt.Text = Math.Round(Val(DiscAmt), 2)
                        TxtDiscPer.Text = Val(Discount)
                    Else
                        TxtDiscPer.Text = 0
                    End If

                    RateExcldDP = Math.Round(Val(RateExcldDP) - Val(DiscAmt), 2)
                    TxtTaxExcldDP.Text = Val(RateExcldDP)

                End If
            End If
FoundMsg:
            ' An empty ProdMsg means the lookup succeeded and focus moves to the quantity box.
            ' This check compares TxtSType case-sensitively, unlike the UCase checks above.
            If Trim(ProdMsg) <> "" Then
                MsgBox(ProdMsg, MsgBoxStyle.Critical, Message)
                Call Clear_ProdDtl()
                If TxtSType.Text = "B" Then
                    TxtBarcode.SelectAll()
                    TxtBarcode.Focus()
                Else
                    TxtProdName.SelectAll()
                    TxtProdName.Focus()
                End If
            Else
                TxtQty.SelectAll()
                TxtQty.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors such as a DBNull column cast into a Double land here and show only the
            ' exception text, without clearing the line.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the tax on the whole discount-less amount rather than per unit. For example,
    ''' 200 at 18% gives 36 and a total of 236.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        TxtTaxAmt.Text = Math.Round(Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text) / 100, 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text), 2)
    End Sub

End Class
