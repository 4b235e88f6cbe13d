' Fills one bill grid row for a child product of the current parent product and offer. It prices
' the row from the offer registration and the product and batch masters. GetSubProductDetail picks
' a registration row, refuses unsellable or batchless items, and loads or clears tax through
' LoadTax. For offer type 1 it also sets the quantity through GetOfferQty, checks stock, and
' applies party commission, extra discount and a parent commission discount. That last discount
' can pass to the next child row through CanCalc_Disc_For_NextChildProd_. ModuleFun.PProdId, PQty,
' OfferGroupId, OfferPartyCode, Offer_UID_ and InvoiceType_ must be set before the call.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Returns True only when a registration row and a product/batch row are found and the item is
    ''' sellable. On False the grid row is not written. Rw is the grid row to fill; the type 1 path
    ''' also reads row Rw - 1.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim Amount, Cv, Dp As Double
        Dim IsFound As Boolean
        Dim TaxAmt As Double
        Dim BvApplied As String
        Dim CGSTAmt As Double
        Dim DiscType As Object
        Dim DiscOn As String
        Dim PartyDiscAmt As Double
        Dim IsDiscount As String
        Dim DiscPer, IGSTAmt As Double
        Dim ProdIsDiscount, IsSallable As String
        Dim CardCv As Double
        Dim MngStock As Object
        Dim Mrp, NetAmt As Double
        Dim IsCardIssue As String
        Dim OfferDp As Double
        Dim OfferType As String
        Dim Commission As Double
        Dim ProdType As String
        Dim Ds As New DataSet
        DiscPer = 0
        CGSTAmt = 0
        IGSTAmt = 0
        DiscType = "N"
        DiscOn = "N"
        ProdType = ""
        MngStock = ""
        IsSallable = ""
        Dim ProductOfferId As Short
        Dim Qty As Double
        Dim RowIndex As Object = 0
        ProductOfferId = 0
        Dim BatchNo As String = SubBatchNo
        Dim TaxApplied As String
        Dim I As Short
        Dim TaxPer, CGSTPer, IGSTPer, DiscAmt, NetRate, DiscPercent, UnitDisc, Rate As Double
        Dim LedgerRows As DataRow()
        Dim PartyGroupId As Integer
        Dim BaseRate, ExtraDisc, CommValue As Double
        Dim CommResult As String
        Dim CommParts As String()

        ' OfferDp comes back as 0 whenever the offer's Company is 'M', and OType carries Company.
        ' The price choice further down relies on this.
        ModuleFun.Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(ModuleFun.PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If Ds.Tables.Contains("ChildProductRegistration") Then Ds.Tables("ChildProductRegistration").Clear()
        ModuleFun.MyWs.RetrData(Ds, "ChildProductRegistration", ModuleFun.Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
        If Ds.Tables("ChildProductRegistration").Rows.Count <> 0 Then
            ' Narrows the registration to the given batch. The number of rows found decides which
            ' row of the first result set is used.
            ModuleFun.Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(ModuleFun.PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
            If Ds.Tables.Contains("CountChildProducts") Then Ds.Tables("CountChildProducts").Clear()
            ModuleFun.MyWs.RetrData(Ds, "CountChildProducts", ModuleFun.Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
            If Ds.Tables("CountChildProducts").Rows.Count > 0 Then
                RowIndex = Ds.Tables("CountChildProducts").Rows.Count
                If Val(RowIndex) > 1 Then
                    RowIndex = 0
                    ' Counts grid rows that already hold this product, batch and offer. For
                    ' example, 2 batch rows and 1 matching grid row give RowIndex 1, which selects
                    ' the second registration row after the Mod. Repeated entries of the same
                    ' child therefore step through the registration rows.
                    For I = 1 To GridData.Rows - 1
                        If Trim(GridData.Cell(I, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(I, ClmNo_BatchNo).Text) = Trim(BatchNo) And Val(GridData.Cell(I, ClmNo_OfferUID).Text) = Offer_UID_ Then RowIndex += 1
                    Next
                Else
                    ' A single batch row gives index 0. With no batch rows the If above is skipped
                    ' and RowIndex stays 0.
                    RowIndex -= 1
                End If
            End If
            ' Wraps the index into the table length. Example: 3 registration rows and a count
            ' of 3 gives index 0.
            RowIndex = RowIndex Mod Ds.Tables("ChildProductRegistration").Rows.Count
            MngStock = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("MngStock")
            IsSallable = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("IsSallable")
            ' A product with stock managed as 'I' and marked not sellable is refused. IsFound
            ' stays False and nothing is written to the grid.
            If Trim(UCase(MngStock)) = "I" And Trim(UCase(IsSallable)) = "N" Then
                MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
                IsFound = False
            Else
                ProductOfferId = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("ProductOfferId")
                TaxApplied = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("TaxApplied")
                BvApplied = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("BvApplied")
                IsCardIssue = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("isCardIssue")
                IsDiscount = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("IsDiscount")
                OfferDp = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("OfferDp")
                OfferType = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("OType")
                ProdType = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("ProdType")
                ' A 'B'-managed, not sellable product of type 'N' is relabelled 'K'. That value
                ' goes to the product type column.
                If Trim(UCase(MngStock)) = "B" And Trim(UCase(IsSallable)) = "N" And Trim(UCase(ProdType)) = "N" Then ProdType = "K"
                DiscPer = Ds.Tables("ChildProductRegistration").Rows(RowIndex)("DiscPer")
                ' ProductOfferId picks the CV source. Type 2 uses the product master's Bv. Type 1
                ' uses the batch's Val1 and also needs a category match. Both queries take the
                ' batch from grid row Rw, not from SubBatchNo.
                If ProductOfferId = 2 Then
                    ModuleFun.Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' and b.ActiveStatus='Y' "
                ElseIf ProductOfferId = 1 Then
                    ModuleFun.Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
                End If
                ModuleFun.MyWs.RetrData(Ds, "M_ProductMaster", ModuleFun.Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
                ' No active product/batch row means the batch must be created first, and the
                ' method returns False.
                If Ds.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
                    IsFound = False
                Else
                    IsFound = True
                    If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
                        Mrp = Ds.Tables("M_ProductMaster").Rows(0)("MRP")
                        Cv = Ds.Tables("M_ProductMaster").Rows(0)("Cv")
                        ProdIsDiscount = Ds.Tables("M_ProductMaster").Rows(0)("IsDiscount")
                        ' Because the query zeroes OfferDp for Company 'M', an 'M' offer always
                        ' takes the product master's DP. Any other offer takes the offer's DP,
                        ' even when that is 0.
                        If OfferDp = 0 And OfferType = "M" Then
                            Dp = Ds.Tables("M_ProductMaster").Rows(0)("DP")
                        Else
                            Dp = OfferDp
                        End If
                        ' CV counts only when BvApplied is 'Y'. It is written per unit to column 8
                        ' and times quantity to column 14.
                        If BvApplied = "Y" Then
                            Cv = Ds.Tables("M_ProductMaster").Rows(0)("Cv")
                        Else
                            Cv = 0
                        End If
                        If IsCardIssue = "Y" Then
                            CardCv = Ds.Tables("M_ProductMaster").Rows(0)("Cv")
                        Else
                            CardCv = 0
                        End If
                        ' Tax is loaded only for a taxable product on invoice type 'V'. Otherwise
                        ' column 27 becomes 'E' and all tax percent and amount columns become 0,
                        ' so the base rate below equals the rate.
                        If TaxApplied = "Y" And Trim(UCase(InvoiceType_)) = "V" Then
                            LoadTax(Rw)
                        Else
                            GridData.Cell(Rw, 27).Text = "E"
                            GridData.Cell(Rw, 28).Text = CStr(0)
                            GridData.Cell(Rw, 29).Text = CStr(0)
                            GridData.Cell(Rw, ClmNo_CGST).Text = CStr(0)
                            GridData.Cell(Rw, ClmNo_CGSTAmt).Text = CStr(0)
                            GridData.Cell(Rw, ClmNo_IGST).Text = CStr(0)
                            GridData.Cell(Rw, ClmNo_IGSTAmt).Text = CStr(0)
                        End If
                        ' The percents are read back from the grid after LoadTax or the reset,
                        ' whichever ran.
                        TaxPer = Val(GridData.Cell(Rw, 28).Text)
                        CGSTPer = Val(GridData.Cell(Rw, ClmNo_CGST).Text)
                        IGSTPer = Val(GridData.Cell(Rw, ClmNo_IGST).Text)
                        GridData.Cell(Rw, 21).Text = CStr(DiscPer)
                        GridData.Cell(Rw, ClmNo_ProdTye).Text = Trim(UCase(ProdType))
                        ' Only offer type 1 computes amounts. Any other type falls to the Else
                        ' branch with quantity 0.
                        If ProductOfferId = 1 Then
                            GridData.Cell(Rw, 4).Text = CStr(Dp)
                            GetOfferQty(Rw)
                            ' A failed stock check sets the quantity to 0 and clears
                            ' IsChildStockAvailable. Work continues, so the amounts come out as 0.
                            If Not Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, Trim(ModuleFun.SoldBy), Trim(GridData.Cell(Rw, 2).Text)) Then
                                GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                                IsChildStockAvailable = False
                            End If
                            ModuleFun.Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & CStr(ModuleFun.OfferGroupId) & "'"
                            ModuleFun.MyWs.RetrData(Ds, "M_PartyDiscount", ModuleFun.Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
                            Commission = 0
                            ' Commission stays 0 when the offer group has no M_PartyDiscount row.
                            If Ds.Tables("M_PartyDiscount").Rows.Count > 0 Then Commission = Ds.Tables("M_PartyDiscount").Rows(0)("Commission")
                            If ProdIsDiscount = "Y" Then
                                ' Example: Dp 200 with commission 10 gives 20 off, so Dp is 180.
                                ' An extra discount of 5 then puts 175 in column 4.
                                PartyDiscAmt = Dp * Commission / 100
                                Dp -= PartyDiscAmt
                                ExtraDisc = GetExtraDiscount(SubProdId)
                                GridData.Cell(Rw, 4).Text = CStr(Dp - ExtraDisc)
                                If ExtraDisc > 0 Then
                                    Dp -= ExtraDisc
                                    Dp = Dp / (100 + TaxPer) * 100
                                End If
                            End If
                            TaxAmt = 0
                            NetAmt = 0
                            BaseRate = 0
                            UnitDisc = 0
                            DiscAmt = 0
                            NetRate = 0
                            ' Rate is the tax-inclusive price just placed in column 4.
                            Qty = Val(GridData.Cell(Rw, ClmNo_Qty).Text)
                            Rate = Val(GridData.Cell(Rw, 4).Text)
                            TaxPer = Val(GridData.Cell(Rw, 28).Text)
                            DiscPercent = DiscPer
                            PartyGroupId = 0
                            ' DiscPercent is kept only when OfferFlagForm is 1 and the party's
                            ' ledger group is 3. A party missing from the ledger counts as group
                            ' 0.
                            LedgerRows = ModuleFun.Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(ModuleFun.OfferPartyCode, "'", "''") & "'")
                            If LedgerRows.Length > 0 Then PartyGroupId = LedgerRows(0)("GroupID")
                            If Not (ModuleFun.OfferFlagForm = 1 And PartyGroupId = 3) Then
                                DiscPercent = 0
                            End If
                            PartyState_TaxPer_ = 0
                            ' The parent commission discount is applied only if the row above is a
                            ' kit row or deferred its discount. The row above must also share this
                            ' offer UID, and Rate must be positive.
                            If GridData.Cell(Rw - 1, ClmNo_IsKit).Text = "Y" Or CanCalc_Disc_For_NextChildProd_ Then
                                If Val(GridData.Cell(Rw - 1, ClmNo_OfferUID).Text) = Val(Offer_UID_) Then
                                    If Val(Rate) > 0 Then
                                        CommResult = ""
                                        CommValue = 0
                                        CommResult = ModuleFun.Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(ModuleFun.PProdId), CInt(Val(TxtPartyGroupId.Text)), Val(Rate), Val(0), CChar(Trim("Y")))
                                        ' The returned string is read as percent;amount;type;on,
                                        ' so it must contain at least four parts.
                                        CommParts = CommResult.Split(";"c)
                                        DiscPercent = CommParts(0)
                                        DiscAmt = CommParts(1)
                                        DiscType = CommParts(2)
                                        DiscOn = CommParts(3)
                                        ' The amount becomes per unit by dividing by Qty, then is
                                        ' scaled by the parent quantity. Example: 30 over Qty 3
                                        ' with PQty 2 gives 20. With Qty 0 a positive amount
                                        ' becomes infinite, which exceeds any Rate, so it is
                                        ' deferred below.
                                        If Val(DiscAmt) > 0 Then DiscAmt = Val(DiscAmt) / Val(Qty)
                                        DiscAmt = Math.Round(DiscAmt * Val(ModuleFun.PQty), 2)
                                        ' If the discount is larger than the rate, this row takes
                                        ' none. The flag passes the discount on to the next child
                                        ' row.
                                        If Val(Rate) < Val(DiscAmt) Then
                                            CanCalc_Disc_For_NextChildProd_ = True
                                            DiscAmt = 0
                                        Else
                                            CanCalc_Disc_For_NextChildProd_ = False
                                        End If
                                    End If
                                End If
                            End If
                            Rate = Math.Round(Val(Rate) - Val(DiscAmt), 2)
                            ' Both branches give the same BaseRate, tax-exclusive over the
                            ' combined percents. Example: 118 with CGST 9 and IGST 9 gives 118 ×
                            ' 100 / 118 = 100.00.
                            If Trim(DiscOn) = "A" Or Trim(DiscOn) = "P" Then
                                Rate = Math.Round(Val(Rate) * 100 / (100 + (Val(TaxPer) + Val(CGSTPer) + Val(IGSTPer))), 2)
                                BaseRate = Rate
                            Else
                                BaseRate = Math.Round(Val(Rate) * 100 / (100 + (Val(TaxPer) + Val(CGSTPer) + Val(IGSTPer))), 2)
                            End If
                            BaseRate = CDbl(Format(BaseRate, ".00"))
                            NetRate = BaseRate
                            NetRate = CDbl(Format(NetRate, ".00"))
                            UnitDisc = Val(DiscAmt)
                            ' Each tax amount is computed on NetRate × Qty and rounded to two
                            ' decimals. Example: 100.00 × 2 gives Amount 200, CGST 18, IGST 18,
                            ' and NetAmt 236.
                            Amount = NetRate * Qty
                            TaxAmt = CDbl(Format(NetRate * Qty * TaxPer / 100, ".00"))
                            CGSTAmt = CDbl(Format(NetRate * Qty * Val(CGSTPer) / 100, ".00"))
                            IGSTAmt = CDbl(Format(NetRate * Qty * Val(IGSTPer) / 100, ".00"))
                            ' UnitDisc is the per-unit discount after the parent-quantity scaling.
                            ' Multiplied by Qty it gives the total written to column 22.
                            DiscAmt = UnitDisc * Qty
                            ' Dp is overwritten with the net rate, which carries the commission
                            ' and extra discount taken into column 4 above.
                            Dp = NetRate
                            NetAmt = Val(Amount) + Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt)
                            GridData.Cell(Rw, 22).Text = CStr(DiscAmt)
                        Else
                            ' Offer types other than 1 reach here. Amount, the tax amounts and
                            ' NetAmt keep their zero defaults, so the write-back below writes
                            ' zeros, and focus returns to the row's first column.
                            GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                            GridData.Focus()
                            GridData.Cell(Rw, 0).SetFocus()
                        End If
                    End If
                    ' This write-back runs for every found product, whichever branch priced it.
                    NetAmt = Val(Amount) + Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt)
                    GridData.Cell(Rw, 5).Text = Format(Dp, ".00")
                    GridData.Cell(Rw, 8).Text = CStr(Cv)
                    GridData.Cell(Rw, 14).Text = CStr(Cv * Val(GridData.Cell(Rw, ClmNo_Qty).Text))
                    GridData.Cell(Rw, 25).Text = Format(Amount, ".00")
                    ' Column 25 holds the amount formatted to two decimals, and column 26 holds
                    ' the unformatted value.
                    GridData.Cell(Rw, 26).Text = CStr(Amount)
                    GridData.Cell(Rw, 29).Text = Format(TaxAmt, ".00")
                    GridData.Cell(Rw, ClmNo_CGSTAmt).Text = Format(CGSTAmt, ".00")
                    GridData.Cell(Rw, ClmNo_IGSTAmt).Text = Format(IGSTAmt, ".00")
                    GridData.Cell(Rw, 30).Text = Format(NetAmt, ".00")
                    ' Stamping the offer UID and IsKit 'N' lets the next child call match this row
                    ' as Rw - 1. It also lets the grid count above include this row. The next row
                    ' then gets the parent discount only if the flag deferred it.
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = CStr(Offer_UID_)
                    GridData.Cell(Rw, 32).Text = "C"
                    GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase("N"))
                    GridData.Cell(Rw, ClmNo_ProdTye).Text = ProdType
                    GridData.Cell(Rw, 35).Text = Trim(UCase(DiscType))
                    GridData.Cell(Rw, 36).Text = Trim(UCase(DiscOn))
                    GridData.Focus()
                    ' Focus moves to row Rw + 1, so the grid needs a row below this one.
                    GridData.Cell(Rw + 1, 0).SetFocus()
                End If
            End If
        End If
        ' IsFound is also False when the first registration query finds nothing.
        Return IsFound
    End Function

End Class
