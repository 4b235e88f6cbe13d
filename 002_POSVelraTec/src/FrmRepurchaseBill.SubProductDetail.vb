' Loads the child products of a repurchase-bill offer into the grid and prices each one.
' Load_OfferSubProd reads the active child rows for the current offer UID and parent product,
' writes each one into the grid's last row (white on red), and zeroes its amount columns. It then
' passes the row to GetSubProductDetail, which picks the matching offer registration, reads batch
' and master data, checks saleability and stock, and fills in the price, CV, tax and total
' columns. The two methods share IsChildStockAvailable, and any failed child clears every row of
' the offer. CanCalc_Disc_For_NextChildProd_ carries a commission forward from one child row to
' the next, and a new blank row is appended only after a child succeeds.
Imports POS_VelraTec.GlobleFun
Imports POS_VelraTec.ModuleFun
Imports POS_VelraTec.CommFunc
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Fills one grid row per child product of the offer. It stops at the first child that cannot
    ''' be priced or stocked and removes the offer's rows.
    ''' </summary>
    Private Sub Load_OfferSubProd()

        Dim Ds As New DataSet
        Dim I As Int32 = 0
        ' Reset here so that only a failure during this load triggers the clearing below.
        IsChildStockAvailable = True
        Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks" & _
            ",a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp,b.HSNCode,b.UOM FROM ChildProductRegistration as a,M_ProductMaster as b" & _
            " WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"
        MyWs.RetrData(Ds, "OfferDetail", Sql, DsnName, UserName, Passw)

        Dim Rw, R, Cl As Int32

        For R = 0 To Ds.Tables("OfferDetail").Rows.Count - 1
            ' Always writes to the last row. The grid must therefore end in an empty row, which
            ' this loop fills and then replaces by appending a new one.
            Rw = GridData.Rows - 1

            For Cl = 0 To GridData.Cols - 1
                GridData.Cell(Rw, Cl).ForeColor = Color.White
                GridData.Cell(Rw, Cl).BackColor = Color.Red
            Next Cl

            GridData.Cell(Rw, ClmNo_ProdId).Text = Ds.Tables("OfferDetail").Rows(R).Item("SubProdID")
            GridData.Cell(Rw, 2).Text = Ds.Tables("OfferDetail").Rows(R).Item("ProductName")
            GridData.Cell(Rw, 3).Text = Ds.Tables("OfferDetail").Rows(R).Item("MRP")
            GridData.Cell(Rw, ClmNo_BatchNo).Text = Ds.Tables("OfferDetail").Rows(R).Item("SubBatchNo")
            ' The batch is also copied into column 7 because the detail lookup reads the batch
            ' from that column.
            GridData.Cell(Rw, 7).Text = Ds.Tables("OfferDetail").Rows(R).Item("SubBatchNo")
            GridData.Cell(Rw, 8).Text = "0"
            GridData.Cell(Rw, 9).Text = "0"
            GridData.Cell(Rw, 10).Text = "0"
            GridData.Cell(Rw, 11).Text = "0"
            GridData.Cell(Rw, 12).Text = "0"

            GridData.Cell(Rw, 14).Text = "0"
            GridData.Cell(Rw, 15).Text = "0"
            GridData.Cell(Rw, 16).Text = "0"
            GridData.Cell(Rw, 17).Text = "0"
            GridData.Cell(Rw, 18).Text = "0"
            GridData.Cell(Rw, 19).Text = "0"
            GridData.Cell(Rw, 20).Text = "0"

            GridData.Cell(Rw, 23).Text = "0"
            GridData.Cell(Rw, 24).Text = "0"

            ' On False (no active offer registration, not sellable, or no batch), the row is
            ' tagged with the offer UID so Clear_OfferProduct can find it. GetSubProductDetail can
            ' also set the flag False while returning True when the stock check fails, so the
            ' check below covers both cases.
            If Not GetSubProductDetail(Rw, Trim(GridData.Cell(Rw, ClmNo_ProdId).Text), Trim(GridData.Cell(Rw, 7).Text)) Then
                GridData.Cell(Rw, ClmNo_OfferUID).Text = Offer_UID_
                IsChildStockAvailable = False
            End If

            GridData.Cell(Rw, ClmNo_HSNCode).Text = Ds.Tables("OfferDetail").Rows(R).Item("HSNCode")
            GridData.Cell(Rw, ClmNo_UOM).Text = Ds.Tables("OfferDetail").Rows(R).Item("UOM")

            '------------------Clearing Offer Product Row-----------------------
            If IsChildStockAvailable = False Then
                ' The first child without stock, or whose detail lookup fails, removes every row
                ' tagged with this offer's UID and stops, so later children are not loaded.
                Clear_OfferProduct(GridData.Cell(Rw, ClmNo_OfferUID).Text)

                ' Called before leaving so the invoice amount display reflects the removed rows.
                Call Display_InvoiceAmount()
                Exit Sub
            End If
            ' Opens the empty row that the next child, or the next entry, will fill.
            GridData.Rows += 1
        Next R
    End Sub

    ''' <summary>
    ''' Prices one child row, using the shared offer UID (Offer_UID_) and parent product (PProdId).
    ''' Returns True once the row is written. Returns False, leaving the row unpriced, when the
    ''' offer registration is missing, the item is flagged not sellable, or no active batch exists.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim tmp As DataSet = New DataSet
        Dim PDis As Double, MRP, DP As Double, TDis As Double = 0.0, Bv As String, TaxApp, CardApp As String, DisApp As Double, OTyp As String, PdisAmt As Double
        Dim PType As String = "N", Iskit As Object = "N", ProdType As String = "", PStatus As String = "", EP As Double, Vou As String, DiscType As String, Mngstock As Object = ""
        Dim PromoID As Short = 0, StockQty, TaxP, CGSTP, IGSTP As Double, CGSTAmt As Double = 0.0, IGSTAmt As Double = 0.0, TaxAmt As Double, FrDate, ToDate As String
        Dim SubQty As Int16, SubBatch As String = SubBatchNo, VouProd As String, TotArg_ As Object = 0
        Dim Qty, Scheme, TotValue, FinalPpd, FinalQty, CommssnPer, PTypCommssn As Double

        ' OfferDp is forced to 0 for Company 'M', so the price falls back to the product master DP
        ' further down.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") _
                         & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If (tmp.Tables.Contains("ChildProductRegistration")) Then
            tmp.Tables("ChildProductRegistration").Clear()
        End If
        MyWs.RetrData(tmp, "ChildProductRegistration", Sql, DsnName, UserName, Passw)

        ' Leaving here returns the Boolean default, False.
        If tmp.Tables("ChildProductRegistration").Rows.Count = 0 Then Exit Function

        ' Narrows the same registration to this batch, to see whether several offer rows share the
        ' product and batch.
        Sql = "Select * From " & Trim("ChildProductRegistration") _
                         & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(SubBatch), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
        If (tmp.Tables.Contains("CountChildProducts")) Then
            tmp.Tables("CountChildProducts").Clear()
        End If
        MyWs.RetrData(tmp, "CountChildProducts", Sql, DsnName, UserName, Passw)
        If tmp.Tables("CountChildProducts").Rows.Count > 0 Then
            TotArg_ = tmp.Tables("CountChildProducts").Rows.Count
            ' When several registrations match, the index becomes the number of grid rows already
            ' holding this product, batch and offer UID. Example: the first copy finds none and
            ' uses registration row 0, and the second finds one and uses row 1. A single match
            ' gives index 0.
            If Val(TotArg_) > 1 Then
                TotArg_ = 0
                For Iterator_Prod As Int16 = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(Iterator_Prod, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(Iterator_Prod, ClmNo_BatchNo).Text) = Trim(SubBatch) And Val(GridData.Cell(Iterator_Prod, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        TotArg_ = TotArg_ + 1
                    End If
                Next
            Else
                TotArg_ = TotArg_ - 1
            End If
        End If

        ' Wraps the index back, so with 3 offer rows a count of 3 selects row 0 again.
        If TotArg_ >= tmp.Tables("ChildProductRegistration").Rows.Count Then
            TotArg_ = TotArg_ Mod tmp.Tables("ChildProductRegistration").Rows.Count
        End If

        Mngstock = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("MngStock")
        PStatus = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("IsSallable")
        ' MngStock 'I' together with IsSallable 'N' blocks the item outright.
        If Trim(UCase(Mngstock)) = "I" And Trim(UCase(PStatus)) = "N" Then
            MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
            Return False
        Else
            PromoID = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("ProductOfferId")
            TaxApp = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("TaxApplied")
            Bv = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("BvApplied")
            CardApp = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("isCardIssue")
            DiscType = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("IsDiscount")
            DisApp = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("OfferDp")
            OTyp = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("OType")
            ProdType = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("ProdType")
            ' A 'B' stock item that is not sellable and of type 'N' is treated as type 'K'.
            If Trim(UCase(Mngstock)) = "B" And Trim(UCase(PStatus)) = "N" And Trim(UCase(ProdType)) = "N" Then
                ProdType = "K"
            End If
            TDis = tmp.Tables("ChildProductRegistration").Rows(TotArg_).Item("DiscPer")
            ' PromoID 2 takes CV from the master Bv. PromoID 1 takes CV from the barcode's Val1
            ' and also requires the product's category to exist. Both require an active barcode
            ' for the batch shown in the row.
            If PromoID = 2 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from " _
                & "M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" _
                & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' and b.ActiveStatus='Y' "

            ElseIf PromoID = 1 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b" _
                & ",M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") _
                & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
            End If
        End If

        MyWs.RetrData(tmp, "M_ProductMaster", Sql, DsnName, UserName, Passw)

        ' Reaching here with no master/barcode row means the batch does not exist for this
        ' product.
        If tmp.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
            Return False
        End If
        Dim Hsncode As String
        Dim IsDisc As String
        Dim SubProdMrp, JVCV, Promov, DPD, cardp, JgstP, JgstAmt As Double
        Dim DiscPer, ExtraDisc, VoucherAmt, DiscAmt, ProdNetAmount As Double
        If tmp.Tables("M_ProductMaster").Rows.Count > 0 Then
            SubProdMrp = tmp.Tables("M_ProductMaster").Rows(0).Item("MRP")
            JVCV = tmp.Tables("M_ProductMaster").Rows(0).Item("Cv")
            IsDisc = tmp.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")
            ' An 'M' offer carries no DP of its own (OfferDp is 0), so the master DP is used.
            ' Otherwise the offer's DP is used, even when it is 0.
            If (DisApp = 0) And OTyp = "M" Then
                DPD = tmp.Tables("M_ProductMaster").Rows(0).Item("DP")
            Else
                DPD = DisApp
            End If
            ' CV counts only when the offer registration has BvApplied 'Y'.
            If Bv = "Y" Then
                JVCV = tmp.Tables("M_ProductMaster").Rows(0).Item("Cv")
            Else
                JVCV = 0
            End If

            If CardApp = "Y" Then
                cardp = tmp.Tables("M_ProductMaster").Rows(0).Item("Cv")
            Else
                cardp = 0
            End If
            ' LoadMemTax fills the tax percentage columns that the next three lines read.
            LoadMemTax(Rw, TaxApp)
            TaxP = Val(GridData.Cell(Rw, 28).Text)
            CGSTP = Val(GridData.Cell(Rw, ClmNo_CGST).Text)
            IGSTP = Val(GridData.Cell(Rw, ClmNo_IGST).Text)
            GridData.Cell(Rw, 21).Text = TDis
            GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase(ProdType))
            If PromoID = 1 Then
                ' Column 4 receives the undiscounted price. It is read back below as FinalQty, the
                ' base for the commission and tax steps.
                GridData.Cell(Rw, 4).Text = DPD
                Call GetOfferQty(Rw)
                ' A stock failure zeroes the quantity and raises the shared flag, but pricing
                ' continues. The caller then clears the whole offer.
                If Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, "", "") = True Then
                Else
                    GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                    IsChildStockAvailable = False
                End If
                Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                MyWs.RetrData(tmp, "M_PartyDiscount", Sql, DsnName, UserName, Passw)

                PdisAmt = 0
                If tmp.Tables("M_PartyDiscount").Rows.Count > 0 Then
                    PdisAmt = tmp.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                End If


                ' Example: DPD 118 with a 10% group commission gives 106.2. An extra discount of
                ' 6.2 gives 100, and with 18% total tax that becomes 100/118*100, about 84.75.
                If IsDisc = "Y" Then
                    DiscAmt = DPD * PdisAmt / 100
                    DPD = DPD - DiscAmt 'Apply Product Offer Commission Disc

                    'Calculating Product Next Commission
                    ExtraDisc = GetExtraDiscount(SubProdId)
                    If ExtraDisc > 0 Then
                        DPD = DPD - ExtraDisc 'Deduct Next Product Commission
                        DPD = Val(DPD) / (100 + (Val(TaxP) + Val(CGSTP) + Val(IGSTP))) * 100
                    Else
                        DPD = DPD
                    End If
                End If
                TaxAmt = 0.0 : TotValue = 0.0 : FinalPpd = 0.0 : VoucherAmt = 0.0
                PTypCommssn = 0.0 : JgstP = 0.0

                Qty = Val(GridData.Cell(Rw, ClmNo_Qty).Text)
                ' FinalQty holds the column 4 price, not a quantity.
                FinalQty = Val(GridData.Cell(Rw, 4).Text)
                TaxP = Val(GridData.Cell(Rw, 28).Text)
                PDis = TDis     'Set Product CM Discount

                Dim TmpArg As String, TmpArg1() As String, TmpArg_ As Integer
                TmpArg_ = 0
                Dim tmpdr As DataRow() = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(OfferPartyCode, "'", "''") & "'")
                If tmpdr.Length > 0 Then
                    TmpArg_ = tmpdr(0).Item("GroupID")
                End If

                ' The offer's CM discount is kept only when OfferFlagForm is 1 and the party's
                ' ledger group is 3.
                If (OfferFlagForm = 1 And TmpArg_ = 3) Then
                Else
                    PDis = 0
                End If

                ' Commission is taken as a discount only when the row above is a kit row or
                ' deferred its commission, belongs to the same offer, and this row has a positive
                ' price.
                If GridData.Cell(Rw - 1, ClmNo_IsKit).Text = "Y" Or CanCalc_Disc_For_NextChildProd_ Then
                    If Val(GridData.Cell(Rw - 1, ClmNo_OfferUID).Text) = Val(Offer_UID_) Then
                        If Val(FinalQty) > 0 Then
                            TmpArg = ""
                            CommssnPer = 0
                            TmpArg = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(PProdId), Val(TxtPartyGroupId.Text), Val(FinalQty), Val(0), Trim("Y"))
                            ' The calculator returns four ';'-separated fields, read in the order
                            ' below.
                            TmpArg1 = TmpArg.Split(";")

                            PDis = TmpArg1(0)       'Product Discount Into Bill
                            PTypCommssn = TmpArg1(1) 'Product Next Record CM As Disc
                            Iskit = TmpArg1(2) 'Next Record is Kit
                            PType = TmpArg1(3) 'Next Record CM Not From Same Kit So It Is Free/Paid Commssn
                            If True Then
                                If Val(PTypCommssn) > 0 Then
                                    ' Converts the commission to a per-unit amount and scales it
                                    ' by the parent quantity. Example: 20 over Qty 2 gives 10, and
                                    ' with PQty 3 that gives 30.
                                    PTypCommssn = Val(PTypCommssn) / Val(Qty) ' Per Qty Parent Product Commission
                                End If
                                PTypCommssn = Math.Round((PTypCommssn * Val(PQty)), 2)
                            End If

                            ' A commission larger than this child's price is not applied here. It
                            ' is zeroed, and the flag passes it on to the next child row of the
                            ' offer.
                            If Val(FinalQty) < Val(PTypCommssn) Then
                                CanCalc_Disc_For_NextChildProd_ = True
                                PTypCommssn = 0
                            Else
                                CanCalc_Disc_For_NextChildProd_ = False
                            End If
                        End If
                    End If
                End If
                FinalQty = Math.Round(Val(FinalQty) - Val(PTypCommssn), 2)

                ' Both branches end with FinalPpd as the tax-exclusive price. Example: 236 with
                ' TaxP 18 and no CGST or IGST gives 200.
                If Trim(PType) = "A" Or Trim(PType) = "P" Then
                    FinalQty = Math.Round(Val(FinalQty) * 100 / (100 + (Val(TaxP) + Val(CGSTP) + Val(IGSTP))), 2)
                    FinalPpd = FinalQty
                Else
                    FinalPpd = Math.Round(Val(FinalQty) * 100 / (100 + (Val(TaxP) + Val(CGSTP) + Val(IGSTP))), 2)
                End If

                ' Format rounds to two decimals as a string, which converts back into the Double.
                FinalPpd = Format(FinalPpd, ".00")
                JgstP = FinalPpd

                If True Then
                    JgstP = Format(JgstP, ".00")
                    ' VoucherAmt is the per-unit commission. It is multiplied by the quantity
                    ' further down.
                    VoucherAmt = Val(PTypCommssn)
                Else
                    VoucherAmt = FinalPpd * Val(PDis) / 100
                    VoucherAmt = Format(VoucherAmt, ".00")
                    JgstP = FinalPpd - Val(VoucherAmt)
                    JgstP = Format(JgstP, ".00")
                End If

                'Tax Calculation On FinalPrice
                ProdNetAmount = JgstP * Qty
                ' Each tax is computed on the tax-exclusive price times the quantity and rounded
                ' separately. Example: 200 × 2 at 18% gives 72.
                TaxAmt = Format(JgstP * Qty * TaxP / 100, ".00")
                CGSTAmt = Format(JgstP * Qty * Val(CGSTP) / 100, ".00")
                IGSTAmt = Format(JgstP * Qty * Val(IGSTP) / 100, ".00")
                PTypCommssn = VoucherAmt * Qty

                ' The price column therefore shows the tax-exclusive, commission-adjusted unit
                ' price.
                DPD = JgstP

                TotValue = Val(ProdNetAmount) + Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt) 'Final Total Transaction Amount

                ' Column 22 holds the total commission for the row's quantity.
                GridData.Cell(Rw, 22).Text = PTypCommssn
            Else
                ' For PromoID 2 the quantity is zeroed, the amounts stay at zero, and DPD keeps
                ' the offer or master price.
                GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                GridData.Focus()
                GridData.Cell(Rw, 0).SetFocus()
            End If
        End If
        ' Recomputed here so that the PromoID 2 path also writes a total, which is zero.
        TotValue = Val(ProdNetAmount) + Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt)
        GridData.Cell(Rw, 5).Text = Format(DPD, ".00")
        GridData.Cell(Rw, 9).Text = JVCV
        ' Total CV is the unit CV times the row quantity.
        GridData.Cell(Rw, 15).Text = JVCV * Val(GridData.Cell(Rw, ClmNo_Qty).Text)

        GridData.Cell(Rw, 25).Text = Format(ProdNetAmount, ".00")
        GridData.Cell(Rw, 26).Text = ProdNetAmount
        GridData.Cell(Rw, 29).Text = Format(TaxAmt, ".00")
        GridData.Cell(Rw, ClmNo_CGSTAmt).Text = Format(CGSTAmt, ".00")
        GridData.Cell(Rw, ClmNo_IGSTAmt).Text = Format(IGSTAmt, ".00")
        GridData.Cell(Rw, 30).Text = Format(TotValue, ".00")
        GridData.Cell(Rw, ClmNo_OfferUID).Text = Offer_UID_
        GridData.Cell(Rw, 33).Text = "C"
        ' Replaces the product type written to the kit column earlier. When the next child checks
        ' the row above it, this completed child therefore reads as 'N'.
        GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase("N"))
        GridData.Cell(Rw, ClmNo_ProdTye).Text = ProdType
        GridData.Cell(Rw, ClmNo_IsCommssnAsTDisc).Text = Trim(UCase(Iskit))
        GridData.Cell(Rw, ClmNo_CommssnOn).Text = Trim(UCase(PType))
        GridData.Cell(Rw, ClmNo_IsVoucherProd).Text = Trim(UCase(IsVocherProd_))

        GridData.Focus()
        ' Moves focus to the row below, which the loader appends after a successful return.
        GridData.Cell(Rw + 1, 0).SetFocus()
        Return True

    End Function
End Class
