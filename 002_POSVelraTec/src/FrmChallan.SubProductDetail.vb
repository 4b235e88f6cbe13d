' Expands an offer's parent product into its child products on the challan grid and prices each
' child line. Load_OfferSubProd reads the active child registrations for the current offer UID and
' parent product. It writes each one onto the blank last grid row and passes that row to
' GetSubProductDetail, which picks the matching registration, checks sale status and the barcode
' batch, then fills tax, quantity, rate, amount and flag columns. GetOfferQty derives the child
' quantity from BillQty or the multi-offer multiplier, and GetExtraDiscount supplies a flat
' per-group, per-product deduction. The methods share form state such as PProdId, Offer_UID_,
' OfferGroupId, CurrentStock, ExtraDiscount and the IsChildStockAvailable flag, which any step can
' clear so that the whole offer is removed.
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub Load_OfferSubProd()
        Dim Rw As Integer
        Dim dtrsa As System.Data.DataSet
        Dim i As Integer
        Dim columnIndex As Integer
        dtrsa = New System.Data.DataSet
        i = 0
        ' Reset before the loop; a False result from GetSubProductDetail and that method's own
        ' stock check can both clear it, and either way the loop removes the offer's lines and
        ' stops.
        IsChildStockAvailable = True
        ' One row per distinct active child registration of the current offer under PProdId, with
        ' name and MRP taken from the product master.
        Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate," & _
            "a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType," & _
            "a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp" & _
            " FROM ChildProductRegistration as a,M_ProductMaster as b " & _
            "WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' " & _
            "AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"
        MyWs.RetrData(dtrsa, "OfferDetail", Sql, DsnName, UserName, Passw)
        For i = 0 To dtrsa.Tables("OfferDetail").Rows.Count - 1
            ' The grid keeps one blank row at the end; each child is written there, and a new
            ' blank row is added only after the child passes its checks.
            Rw = GridData.Rows - 1
            ' Every cell of the offer line is painted white on red and locked, so the generated
            ' line cannot be edited like a normal line.
            For columnIndex = 0 To GridData.Cols - 1
                GridData.Cell(Rw, columnIndex).ForeColor = Color.White
                GridData.Cell(Rw, columnIndex).BackColor = Color.Red
                GridData.Cell(Rw, columnIndex).Locked = True
            Next
            ' The batch goes to both column 1 and column 3; GetSubProductDetail and GetOfferQty
            ' read the product from column 2 and the batch from column 1, so both must be filled
            ' before the call.
            GridData.Cell(Rw, 1).Text = dtrsa.Tables("OfferDetail").Rows(i).Item("SubBatchNo")
            GridData.Cell(Rw, 2).Text = dtrsa.Tables("OfferDetail").Rows(i).Item("SubProdID")
            GridData.Cell(Rw, 3).Text = dtrsa.Tables("OfferDetail").Rows(i).Item("SubBatchNo")
            GridData.Cell(Rw, 4).Text = dtrsa.Tables("OfferDetail").Rows(i).Item("ProductName")
            GridData.Cell(Rw, 5).Text = dtrsa.Tables("OfferDetail").Rows(i).Item("MRP")
            ' On failure the row is stamped with the offer UID, as GetSubProductDetail does on
            ' success.
            If GetSubProductDetail(Rw, Trim(GridData.Cell(Rw, 2).Text), Trim(GridData.Cell(Rw, 1).Text)) = False Then
                IsChildStockAvailable = False
                GridData.Cell(Rw, ClmNoOffer_).Text = Offer_UID_
            End If
            ' Checked on every pass, not only after a False return, because the quantity check
            ' inside GetSubProductDetail can clear the flag while still returning True. Any
            ' failing child removes the whole offer through Clear_OfferProduct, redisplays, and
            ' leaves the remaining children unprocessed.
            If IsChildStockAvailable = False Then
                Clear_OfferProduct(Offer_UID_)
                Display()
                Exit Sub
            End If
            GridData.Rows = GridData.Rows + 1
        Next
    End Sub

    ''' <summary>
    ''' Fills grid row Rw for one child of the current offer. Returns True once a matching barcode
    ''' batch is found. Returns False when the offer has no active registration, the item is
    ''' stock-managed as 'I' and not sellable, or the batch is missing from the barcode master. Full
    ''' pricing happens only for SkuId 1; for SkuId 2 the row gets the rate in column 6 and zero
    ''' amount, tax and total.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim Dsr As System.Data.DataSet
        Dim M As Double
        Dim DiscPer As Double
        Dim SubCv As Double
        Dim IsDiscount As String
        Dim OfferIsDiscount As String
        Dim IsSallable As String
        Dim DiscAmnt As Double
        Dim IsCardIssue As String
        Dim BvApp As String
        Dim Dp As Double
        Dim TaxApp As String
        Dim CardIssueCv As Double
        Dim StMngStock As Object
        Dim OType As String
        Dim OfferDp As Double
        Dim ProdType As String
        ' Index into the first query's rows; it stays 0 when the batch-level query finds nothing.
        Dim CntChildRecord As Object = 0
        Dim ii As Short
        Dim T1 As String   'For Temp Variables
        Dim SkuId As Short
        Dim TaxPer As Double
        Dim SellingRateWithTax As Double
        Dim SellingRateWithOutTax As Double
        Dim SellingQty As Double
        Dim SellingTax As Double
        Dim SellingAmount As Double
        Dim SellingMrp As Double
        Dim SellingCvWithDisc As Double
        Dim SellingDiscPer As Double
        Dim StockDiscPer As Double
        Dim RateWithOutStDisc As Double

        Dsr = New System.Data.DataSet()
        DiscPer = 0
        ProdType = ""
        StMngStock = ""
        IsSallable = ""
        SkuId = 0
        T1 = SubBatchNo

        ' OfferDp is forced to 0 when Company is 'M', which later makes Dp come from the product
        ' master; for any other company the registration's DP is used as is.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d " & _
        "Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If Dsr.Tables.Contains("ChildProductRegistration") Then Dsr.Tables("ChildProductRegistration").Clear()
        MyWs.RetrData(Dsr, "ChildProductRegistration", Sql, DsnName, UserName, Passw)

        ' With no active registration the function falls through with its default False and leaves
        ' the row as it was.
        If Dsr.Tables("ChildProductRegistration").Rows.Count = 0 Then

        Else
            ' This query also matches the batch. When it finds several rows, the same child occurs
            ' more than once in the offer, and the count of grid rows already stamped with this
            ' product, batch and offer selects the registration row for this line.
            Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(T1), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
            If Dsr.Tables.Contains("CountChildProducts") Then Dsr.Tables("CountChildProducts").Clear()
            MyWs.RetrData(Dsr, "CountChildProducts", Sql, DsnName, UserName, Passw)
            If Dsr.Tables("CountChildProducts").Rows.Count > 0 Then
                CntChildRecord = Dsr.Tables("CountChildProducts").Rows.Count
                If Val(CntChildRecord) > 1 Then
                    CntChildRecord = 0
                    For ii = 1 To GridData.Rows - 1
                        If (Trim(GridData.Cell(ii, 2).Text) = Trim(SubProdId) And Trim(GridData.Cell(ii, 1).Text) = Trim(T1) And Val(GridData.Cell(ii, ClmNoOffer_).Text) = Offer_UID_) Then
                            CntChildRecord = CntChildRecord + 1
                        End If
                    Next
                Else
                    ' A single match gives index 0, the only row.
                    CntChildRecord = CntChildRecord - 1
                End If
            End If

            ' Wraps the index into range. With 2 rows, 1 earlier match gives index 1,
            ' and 2 earlier matches give 2 Mod 2 = 0.
            If CntChildRecord >= Dsr.Tables("ChildProductRegistration").Rows.Count Then
                CntChildRecord = CntChildRecord Mod Dsr.Tables("ChildProductRegistration").Rows.Count
            End If
            StMngStock = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("MngStock")
            IsSallable = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("IsSallable")
            ' 'I' management with IsSallable 'N' blocks the child. 'B' with the same flag is still
            ' allowed, but its ProdType 'N' is shown as 'K'.
            If Trim(UCase(StMngStock)) = "I" And Trim(UCase(IsSallable)) = "N" Then 'check sallable and managestock condition
                MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
                Return False
            End If
            ' ProductOfferId becomes SkuId, which picks the barcode lookup below and decides
            ' whether the line is fully priced (1).
            SkuId = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("ProductOfferId")
            TaxApp = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("TaxApplied")
            BvApp = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("BvApplied")
            IsCardIssue = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("isCardIssue")
            OfferIsDiscount = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("IsDiscount")
            OfferDp = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("OfferDp")
            OType = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("OType")
            ProdType = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("ProdType")
            If Trim(UCase(StMngStock)) = "B" And Trim(UCase(IsSallable)) = "N" And Trim(UCase(ProdType)) = "N" Then
                ProdType = "K"
            End If
            ' DiscPer is the registration's stock discount percent; further down it applies only
            ' for one party group.
            DiscPer = Dsr.Tables("ChildProductRegistration").Rows(CntChildRecord).Item("DiscPer")

            ' SkuId picks the lookup. Both join the barcode master, so the batch in column 1
            ' must exist there. Only 1 uses its Val1 as Cv.
            If SkuId = 2 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, 1).Text, "'", "''") & "' and b.ActiveStatus='Y' "
            ElseIf SkuId = 1 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c where " & _
                "a.ProdId=b.ProdId  and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, 1).Text, "'", "''") & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
            End If
            MyWs.RetrData(Dsr, "M_ProductMaster", Sql, DsnName, UserName, Passw)

            ' An empty result means the batch in column 1 has no active barcode entry for this
            ' product, and the caller then drops the whole offer.
            If Dsr.Tables("M_ProductMaster").Rows.Count = 0 Then
                MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
                Return False
            Else
                GetSubProductDetail = True
                If Dsr.Tables("M_ProductMaster").Rows.Count > 0 Then
                    M = Dsr.Tables("M_ProductMaster").Rows(0).Item("MRP")
                    SubCv = Dsr.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    IsDiscount = Dsr.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")
                    ' Example: Company 'M' gives OfferDp 0 and OType 'M', so Dp is the master DP;
                    ' any other company with a registration DP of 150 gives Dp 150.
                    If OfferDp = 0 And OType = "M" Then 'While Fitching data in Sub for Company only Get Mrp
                        Dp = Dsr.Tables("M_ProductMaster").Rows(0).Item("DP")
                    Else
                        Dp = OfferDp
                    End If
                    If BvApp = "Y" Then
                        SubCv = Dsr.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    Else
                        SubCv = 0
                    End If
                    If IsCardIssue = "Y" Then
                        CardIssueCv = Dsr.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    Else
                        CardIssueCv = 0
                    End If
                    ' Without tax applied, the tax percent in column 8 and the tax in column 10
                    ' are zeroed, so TaxPer reads 0.
                    If TaxApp = "Y" Then
                        LoadTax(Rw)
                    Else
                        GridData.Cell(Rw, 8).Text = 0
                        GridData.Cell(Rw, 10).Text = 0
                    End If
                    ' Read after LoadTax has run, so it reflects the loaded rate.
                    TaxPer = Val(GridData.Cell(Rw, 8).Text)
                    GridData.Cell(Rw, 15).Text = Trim(UCase(ProdType))
                    If SkuId = 1 Then
                        SellingRateWithTax = Dp
                        ' GetOfferQty writes the child quantity to column 7; the comparison below
                        ' uses CurrentStock as it stands after CheckStock for this product and
                        ' batch.
                        GetOfferQty(Rw)
                        CheckStock(SubProdId, SubBatchNo)
                        If Val(GridData.Cell(Rw, 7).Text) <= CurrentStock Then

                        Else
                            ' Short stock zeroes the quantity and clears IsChildStockAvailable,
                            ' but the function still returns True; Load_OfferSubProd checks the
                            ' flag separately.
                            GridData.Cell(Rw, 7).Text = "0"
                            IsChildStockAvailable = False
                        End If
                        'Apply Commission
                        Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                        MyWs.RetrData(Dsr, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
                        Dim Comm As Double
                        Comm = 0
                        If Dsr.Tables("M_PartyDiscount").Rows.Count > 0 Then
                            Comm = Dsr.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                        End If
                        ' For discountable products only, the commission percent comes off the
                        ' rate first, then ExtraDiscount comes off as a flat amount. Example: Dp
                        ' 200 and Comm 10 give 180; ExtraDiscount 5 gives a tax-inclusive rate of
                        ' 175, and with TaxPer 12 Dp becomes 175 / 112 * 100 = 156.25. Dp is
                        ' overwritten with RateWithOutStDisc further down, so only
                        ' SellingRateWithTax carries forward.
                        If IsDiscount = "Y" Then
                            DiscAmnt = Dp * Comm / 100
                            Dp = Dp - DiscAmnt
                            SellingRateWithTax = Dp
                            GetExtraDiscount(SubProdId)
                            ' ExtraDiscount is a form field that GetExtraDiscount assigns only
                            ' when a row exists, so this test reads whatever value the field holds
                            ' after the call.
                            If ExtraDiscount > 0 Then
                                Dp = Dp - ExtraDiscount
                                SellingRateWithTax = Dp
                                Dp = Dp / (100 + TaxPer) * 100
                            Else
                                Dp = Dp
                            End If
                        End If
                        SellingTax = 0
                        SellingMrp = 0
                        SellingRateWithOutTax = 0
                        StockDiscPer = 0
                        SellingCvWithDisc = 0
                        RateWithOutStDisc = 0
                        SellingQty = Val(GridData.Cell(Rw, 7).Text)
                        TaxPer = Val(GridData.Cell(Rw, 8).Text)
                        SellingDiscPer = DiscPer
                        Dim ExactPartyGroupId As Integer = 0
                        ' The registration's stock discount applies only when OfferFlagForm is 1
                        ' and the offer party's ledger group is 3; otherwise it is zeroed. With no
                        ' ledger match the group id stays 0.
                        Dim QueryForPartyGroup As DataRow() = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(OfferPartyCode, "'", "''") & "'")
                        If QueryForPartyGroup.Length > 0 Then
                            ExactPartyGroupId = QueryForPartyGroup(0).Item("GroupID")
                        End If
                        If OfferFlagForm = 1 And ExactPartyGroupId = 3 Then

                        Else
                            SellingDiscPer = 0
                        End If
                        ' Tax is stripped from the inclusive rate first, then the stock discount
                        ' is taken, and each step is rounded to two decimals through Format.
                        ' Example: 175 at 12% gives 156.25; DiscPer 4 takes 6.25 off, giving
                        ' 150.00; quantity 3 then gives amount 450.00, tax 54.00 and total 504.00.
                        SellingRateWithOutTax = Val(SellingRateWithTax) * 100 / (100 + Val(TaxPer))
                        SellingRateWithOutTax = Format(SellingRateWithOutTax, ".00")
                        StockDiscPer = SellingRateWithOutTax * Val(SellingDiscPer) / 100
                        StockDiscPer = Format(StockDiscPer, ".00")
                        RateWithOutStDisc = SellingRateWithOutTax - Val(StockDiscPer)
                        RateWithOutStDisc = Format(RateWithOutStDisc, ".00")

                        SellingAmount = RateWithOutStDisc * SellingQty
                        SellingTax = Format(RateWithOutStDisc * SellingQty * TaxPer / 100, ".00")
                        SellingCvWithDisc = StockDiscPer * SellingQty

                        ' Column 6 receives the rate after tax removal and stock discount.
                        Dp = RateWithOutStDisc
                        SellingMrp = SellingAmount + (SellingTax)
                    Else
                        ' For SkuId values other than 1, only the focus moves to this row;
                        ' quantity, amount and tax are not computed.
                        GridData.Focus()
                        GridData.Cell(Rw, 0).SetFocus()
                    End If
                End If
                ' For SkuIds other than 1 the Selling values are still 0, so amount, tax and total
                ' show .00. The offer UID written to ClmNoOffer_ is what the repeat-counting loops
                ' here and in GetOfferQty match on.
                GridData.Cell(Rw, 6).Text = Format(Dp, ".00")
                SellingMrp = SellingAmount + (SellingTax)
                GridData.Cell(Rw, 9).Text = Format(SellingAmount, ".00")
                GridData.Cell(Rw, 10).Text = Format(SellingTax, ".00")
                GridData.Cell(Rw, 11).Text = Format(SellingMrp, ".00")
                GridData.Cell(Rw, 12).Text = "C"
                GridData.Cell(Rw, ClmNoOffer_).Text = Offer_UID_
                GridData.Cell(Rw, 14).Text = Trim(UCase("N"))
                GridData.Cell(Rw, 15).Text = ProdType
                GridData.Focus()
                GridData.Cell(Rw + 1, 0).SetFocus()
            End If
        End If

    End Function
    ''' <summary>
    ''' Looks up the flat extra discount for OfferGroupId and the product. When a row exists it sets
    ''' the ExtraDiscount field and returns True; otherwise it returns False and leaves the field
    ''' unchanged.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim DsrExtraDis As System.Data.DataSet
        Dim SqlExtraDis As String

        DsrExtraDis = New System.Data.DataSet()
        SqlExtraDis = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & OfferGroupId & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(DsrExtraDis, "M_ExtraDiscount", SqlExtraDis, DsnName, UserName, Passw)

        If DsrExtraDis.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ExtraDiscount = DsrExtraDis.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function
    ''' <summary>
    ''' Sets the child quantity in column 7 of row Rw from the offer's parent-to-child ratio,
    ''' picking among repeated registrations of the same child the same way GetSubProductDetail
    ''' does.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)
        Dim Qty As Double
        Dim dtrsa As System.Data.DataSet
        Dim dtqty As New DataTable
        Dim j As Short
        Dim sql1 As String
        Dim subBatch, SubProd As String
        dtrsa = New System.Data.DataSet
        j = 0
        subBatch = Trim(GridData.Cell(Rw, 1).Text)
        SubProd = Trim(GridData.Cell(Rw, 2).Text)
        Dim Val_Final, SubQty, BatchQty, ChildQty As Double
        Dim i As Short
        ' ParentProdQty comes from the offer master; SubProdQty and TotalQty come from the child
        ' registration.
        sql1 = "Select d.ParentProdQty,SubProdQty,TotalQty From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d " & _
                "Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & Replace(PProdId, "'", "''") & "' and " & _
        "SubprodId='" & Replace(Trim(SubProd), "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        Try
            If dtrsa.Tables.Contains("Qty") Then dtrsa.Tables("Qty").Clear()
            MyWs.RetrData(dtrsa, "Qty", sql1, DsnName, UserName, Passw)
            j = dtrsa.Tables("Qty").Rows.Count
            ' With one row j becomes 0; with several, j counts grid rows already stamped with this
            ' product, batch and offer, then wraps by Mod. With no rows j is -1, the row lookup
            ' throws, and the Catch only shows the message, leaving column 7 as it was.
            If Val(j) > 1 Then
                j = 0
                For i = 1 To GridData.Rows - 1
                    If (Trim(GridData.Cell(i, 2).Text) = Trim(SubProd) And Trim(GridData.Cell(i, 1).Text) = Trim(subBatch) And Val(GridData.Cell(i, ClmNoOffer_).Text) = Offer_UID_) Then
                        j = j + 1
                    End If
                Next
            Else
                j = j - 1
            End If
            If j >= dtrsa.Tables("Qty").Rows.Count Then
                j = j Mod dtrsa.Tables("Qty").Rows.Count
            End If
            BatchQty = dtrsa.Tables("Qty").Rows(j).Item("ParentProdQty")
            ChildQty = dtrsa.Tables("Qty").Rows(j).Item("SubProdQty")
            SubQty = dtrsa.Tables("Qty").Rows(j).Item("TotalQty")
            ' Multi-offer products take the child quantity times MultiOffrFreeQtyTm when
            ' Call_MultiOffrFreeQtyTm is set, otherwise a single set.
            If Is_MultiOfferProd = True Then
                If Call_MultiOffrFreeQtyTm Then
                    Val_Final = MultiOffrFreeQtyTm * ChildQty
                    SubQty = MultiOffrFreeQtyTm * SubQty
                Else
                    Val_Final = 1 * ChildQty
                    SubQty = 1 * SubQty
                End If
            Else
                ' Otherwise the child quantity is granted per complete parent set in the bill.
                ' Example: BillQty 7 and ParentProdQty 3 give Floor(2.33) = 2 sets, and SubProdQty
                ' 2 then gives 4.
                Qty = BillQty / BatchQty
                Qty = Math.Floor(Qty)
                Val_Final = Qty * ChildQty
                SubQty = Qty * SubQty
            End If
            GridData.Cell(Rw, 7).Text = Val_Final
        Catch ex As Exception
            MsgBox(ex.Message & " getoffrqty")
        End Try
    End Sub
End Class
