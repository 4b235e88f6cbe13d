' Adds the sub products of a parent product's offer to the bill grid and prices each one.
' Load_OfferSubProd reads the active sub products registered for the current offer UID and parent
' product PProdId. It writes each one into the grid's last row and passes that row to
' GetSubProductDetail. GetSubProductDetail picks the matching registration, checks saleability and
' batch, sets the quantity through GetOfferQty, checks stock, and writes net rate, discount, tax
' and totals into fixed grid columns. State is shared through form fields such as Offer_UID_,
' PProdId, BillQty and IsChildStockAvailable, and a new entry row is added only after a sub
' product has been priced.
Imports FlexCell
Imports System.Math
Imports System
Imports System.IO.StreamReader
Imports System.Convert
Imports System.IO.Stream
Imports POS_VelraTec.ModuleFun
Imports DevComponents.DotNetBar

Partial Public Class FrmDiscountBill
    Inherits Office2007Form

    ''' <summary>
    ''' Expects the grid's last row to be the empty entry row; each sub product is written there,
    ''' and a new entry row is appended only after it is priced.
    ''' </summary>
    Private Sub Load_OfferSubProd()
        Dim Dsoffr As New DataSet
        Dim I As Integer = Nothing
        Dim CurrentRowCount As Integer = Nothing
        I = 0
        ' Reset before the loop so that a shortage flagged by any GetSubProductDetail call can be
        ' detected right after that call returns.
        IsChildStockAvailable = True

        ' The join on the product master adds name and MRP to each registration; the offer UID and
        ' parent product come from form state set before this call.
        Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp FROM ChildProductRegistration as a,M_ProductMaster as b WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"
        MyWs.RetrData(Dsoffr, "OfferDetail", Sql, DsnName, UserName, Passw)
        For J As Integer = 0 To Dsoffr.Tables("OfferDetail").Rows.Count - 1 Step 1
            ' The row to fill is always the current last row, which the previous iteration
            ' appended.
            CurrentRowCount = GridData.Rows - 1
            ' Offer rows are painted white on red across every column so they stand out from
            ' ordinary bill lines.
            For C As Integer = 0 To GridData.Cols - 1 Step 1
                GridData.Cell(CurrentRowCount, C).ForeColor = Color.White
                GridData.Cell(CurrentRowCount, C).BackColor = Color.Red
            Next

            GridData.Cell(CurrentRowCount, ClmNo_ProdId).Text = Dsoffr.Tables("OfferDetail").Rows(J).Item("SubProdID")
            GridData.Cell(CurrentRowCount, 2).Text = Dsoffr.Tables("OfferDetail").Rows(J).Item("ProductName")
            GridData.Cell(CurrentRowCount, 3).Text = Dsoffr.Tables("OfferDetail").Rows(J).Item("MRP")
            GridData.Cell(CurrentRowCount, ClmNo_BatchNo).Text = Dsoffr.Tables("OfferDetail").Rows(J).Item("SubBatchNo")
            ' Column 7 holds a second copy of the batch and is the value passed to
            ' GetSubProductDetail, while that method reads ClmNo_BatchNo in its queries.
            GridData.Cell(CurrentRowCount, 7).Text = Dsoffr.Tables("OfferDetail").Rows(J).Item("SubBatchNo")
            ' Numeric columns start at "0"; later pricing overwrites some of them, for example 9
            ' and 15 with CV values.
            GridData.Cell(CurrentRowCount, 8).Text = "0"
            GridData.Cell(CurrentRowCount, 9).Text = "0"
            GridData.Cell(CurrentRowCount, 10).Text = "0"
            GridData.Cell(CurrentRowCount, 11).Text = "0"
            GridData.Cell(CurrentRowCount, 12).Text = "0"
            GridData.Cell(CurrentRowCount, 14).Text = "0"
            GridData.Cell(CurrentRowCount, 15).Text = "0"
            GridData.Cell(CurrentRowCount, 16).Text = "0"
            GridData.Cell(CurrentRowCount, 17).Text = "0"
            GridData.Cell(CurrentRowCount, 18).Text = "0"
            GridData.Cell(CurrentRowCount, 19).Text = "0"
            GridData.Cell(CurrentRowCount, 20).Text = "0"
            GridData.Cell(CurrentRowCount, 23).Text = "0"
            GridData.Cell(CurrentRowCount, 24).Text = "0"
            ' GetSubProductDetail returns False when no registration or batch matches or the
            ' product is not saleable; it can still return True with a zero quantity.
            If Not GetSubProductDetail(CurrentRowCount, Trim(GridData.Cell(CurrentRowCount, ClmNo_ProdId).Text), Trim(GridData.Cell(CurrentRowCount, 7).Text)) Then
                ' The partly filled row is replaced by a fresh empty entry row.
                GridData.Rows = CurrentRowCount
                GridData.Rows += 1
                Continue For
            End If

            ' A stock shortage for one sub product removes the offer's rows, recomputes the
            ' invoice totals and stops, so the remaining sub products are not processed.
            If IsChildStockAvailable = False Then
                Clear_OfferProduct(GridData.Cell(CurrentRowCount, ClmNo_OfferUID).Text)

                Display_InvoiceAmount()

                Exit Sub
            End If

            ' Appending here keeps the just-filled row and gives the next sub product a fresh
            ' entry row.
            GridData.Rows += 1
        Next
    End Sub
    ''' <summary>
    ''' Prices sub product row Rw and returns True when it was filled; the early Exit Function when
    ''' no registration matches returns the default False.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim Bval As Boolean = Nothing
        Dim Cv As Double = Nothing
        Dim DiscPer As Double = Nothing
        Dim TmpProdIsDisc As String = Nothing
        Dim IsDisc As String = Nothing
        Dim BV_Applied As String = Nothing
        Dim DElQty As Double = Nothing
        Dim SaleRate As Double = Nothing
        Dim TmpAdd As Double = Nothing
        Dim DsOffer As New DataSet
        Dim OfferDp As Double = Nothing
        Dim ProductOfferId As Short = Nothing
        Dim TempMngStk = Nothing
        Dim ProdIsSalab As String = Nothing
        Dim OType As String = Nothing
        Dim IsCardIssue As String = Nothing
        Dim Dcard As Double = Nothing
        Dim ProdType As String = Nothing
        Dim CardMxRow As Object = 0
        Dim RowIndex As Short = 0
        Dim VoMngStk As String = SubBatchNo
        Dim TaxApplied As String = Nothing
        Dim I As Short = Nothing
        Dim ExtraDiscount As Double = Nothing

        Dim ProdQty As Double = Nothing
        Dim PcsPerQty As Double = Nothing
        Dim fqty As Double = Nothing
        Dim op As Double = Nothing
        Dim VatRate As Double = Nothing
        Dim DiscRate As Double = Nothing
        Dim ExtraDiscRate As Double = Nothing
        Dim NetRate As Double = Nothing
        Dim FreeTaxApplied As Double = Nothing
        Dim af As Double = Nothing
        Dim TmpDp As Double = Nothing
        Dim CurrRowsPartyGrp As DataRow() = Nothing
        Dim JJ As Double = Nothing
        ' OfferDp is forced to 0 for company type 'M' so that the product master DP is used later;
        ' MngStock comes from the offer master.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If DsOffer.Tables.Contains("ChildProductRegistration") Then
            DsOffer.Tables("ChildProductRegistration").Clear()
        End If
        MyWs.RetrData(DsOffer, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
        If DsOffer.Tables("ChildProductRegistration").Rows.Count = 0 Then
            Exit Function
        End If

        ' Narrows to the batch in the entry row; only the row count of this result is used, to
        ' decide which registration applies.
        Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(VoMngStk), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
        If DsOffer.Tables.Contains("CountChildProducts") Then
            DsOffer.Tables("CountChildProducts").Clear()
        End If

        MyWs.RetrData(DsOffer, "CountChildProducts", Sql, DsnName, UserName, Passw)
        ' With several registrations for the batch, the index is the number of grid rows already
        ' holding this sub product, batch and offer UID, so repeated lines take successive
        ' registrations; with one it becomes 0, and with none it stays 0.
        If DsOffer.Tables("CountChildProducts").Rows.Count > 0 Then
            CardMxRow = DsOffer.Tables("CountChildProducts").Rows.Count
            If Val(CardMxRow) > 1 Then
                CardMxRow = 0
                For I = 1 To GridData.Rows - 1 Step 1
                    If Trim(GridData.Cell(I, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(I, ClmNo_BatchNo).Text) = Trim(VoMngStk) And Val(GridData.Cell(I, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        CardMxRow = CardMxRow + 1
                    End If
                Next

            Else
                CardMxRow = CardMxRow - 1
            End If
        End If

        ' This wraps the index back into the table. For example, 2 registrations and 3 earlier
        ' rows give index 1, and 4 earlier rows give index 0.
        If CardMxRow >= DsOffer.Tables("ChildProductRegistration").Rows.Count Then
            CardMxRow = CardMxRow Mod DsOffer.Tables("ChildProductRegistration").Rows.Count
        End If

        TempMngStk = DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("MngStock")
        ProdIsSalab = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("IsSallable"))
        ' Inventory-managed ("I") sub products flagged as not saleable are refused.
        If Trim(UCase(TempMngStk)) = "I" And Trim(UCase(ProdIsSalab)) = "N" Then
            MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
            Return False
        End If
        ProductOfferId = CShort(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("ProductOfferId"))

        TaxApplied = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("TaxApplied"))
        BV_Applied = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("BvApplied"))
        IsCardIssue = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("isCardIssue"))
        IsDisc = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("IsDiscount"))
        OfferDp = CDbl(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("OfferDp"))
        OType = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("OType"))
        ProdType = CStr(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("ProdType"))
        ' A batch-managed, non-saleable sub product of type N is treated as type K.
        If (Trim(UCase(TempMngStk)) = "B") And (Trim(UCase(ProdIsSalab)) = "N") And (Trim(UCase(ProdType)) = "N") Then ProdType = "K"

        DiscPer = CDbl(DsOffer.Tables("ChildProductRegistration").Rows(CardMxRow).Item("DiscPer"))
        ' The product query depends on ProductOfferId: 2 takes CV from the product's Bv, and 1
        ' takes it from the batch's Val1 and also joins the category.
        If ProductOfferId = 2 Then
            Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' and b.ActiveStatus='Y' "
        ElseIf ProductOfferId = 1 Then
            Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
        End If

        MyWs.RetrData(DsOffer, "M_ProductMaster", Sql, DsnName, UserName, Passw)

        ' No matching active batch means the row cannot be priced.
        If DsOffer.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
            Return False
        End If
        Bval = True
        If DsOffer.Tables("M_ProductMaster").Rows.Count > 0 Then
            SaleRate = CDbl(DsOffer.Tables("M_ProductMaster").Rows(0).Item("MRP"))
            Cv = CDbl(DsOffer.Tables("M_ProductMaster").Rows(0).Item("Cv"))
            TmpProdIsDisc = CStr(DsOffer.Tables("M_ProductMaster").Rows(0).Item("IsDiscount"))

            ' When OType is M the offer DP arrives as 0 from the first query, so the product
            ' master DP is used; otherwise the offer's own DP is used.
            If OfferDp = 0 And OType = "M" Then
                TmpDp = CDbl(DsOffer.Tables("M_ProductMaster").Rows(0).Item("DP"))
            Else
                TmpDp = OfferDp
            End If

            ' CV is kept only when the registration applies BV; otherwise the row carries zero CV.
            If BV_Applied = "Y" Then
                Cv = CDbl(DsOffer.Tables("M_ProductMaster").Rows(0).Item("Cv"))
            Else
                Cv = 0
            End If
            If IsCardIssue = "Y" Then
                Dcard = CDbl(DsOffer.Tables("M_ProductMaster").Rows(0).Item("Cv"))
            Else
                Dcard = 0
            End If
            ' LoadMemTax is expected to place this row's tax rate in column 28, which is read here
            ' and again after the discounts.
            LoadMemTax(Rw, TaxApplied)
            FreeTaxApplied = Val(GridData.Cell(Rw, 28).Text)
            '************************************************* getting Qty
            GridData.Cell(Rw, 21).Text = CStr(DiscPer)
            ' Set from ProdType here but overwritten with "N" near the end; the type itself ends
            ' up in ClmNo_ProdTye.
            GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase(ProdType))
            ' Only ProductOfferId 1 gets a quantity and computed price; any other value zeroes the
            ' quantity and keeps the DP as the rate.
            If ProductOfferId = 1 Then
                GridData.Cell(Rw, 4).Text = CStr(TmpDp)
                ' GetOfferQty writes the free quantity into ClmNo_Qty, and the stock check reads
                ' that cell.
                GetOfferQty(Rw)

                If Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, "") = True Then

                Else
                    ' A zero quantity plus the cleared flag makes Load_OfferSubProd remove the
                    ' offer after this call returns.
                    GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                    IsChildStockAvailable = False
                End If

                ' The commission of the offer's group is a percentage cut on discountable
                ' products; with no matching row it stays 0.
                Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                MyWs.RetrData(DsOffer, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
                DElQty = 0
                If DsOffer.Tables("M_PartyDiscount").Rows.Count > 0 Then
                    DElQty = CDbl(DsOffer.Tables("M_PartyDiscount").Rows(0).Item("Commission"))
                End If

                ' Example: DP 200 with commission 10 gives 180, and an extra discount of 5 puts
                ' 175 in column 4, which is the tax-inclusive rate used below.
                If TmpProdIsDisc = "Y" Then
                    TmpAdd = (TmpDp * DElQty / 100)
                    TmpDp = TmpDp - TmpAdd
                    ExtraDiscount = GetExtraDiscount(SubProdId)
                    GridData.Cell(Rw, 4).Text = CStr(TmpDp - ExtraDiscount)
                    If ExtraDiscount > 0 Then
                        TmpDp = TmpDp - ExtraDiscount
                        TmpDp = (TmpDp / ((100 + FreeTaxApplied))) * 100
                    Else
                        TmpDp = TmpDp
                    End If
                End If

                DiscRate = 0
                op = 0
                JJ = 0
                VatRate = 0
                ExtraDiscRate = 0
                NetRate = 0
                ' Quantity and rate are reread from the grid after GetOfferQty, the stock check and
                ' the discounts above have updated them.
                ProdQty = Val(GridData.Cell(Rw, ClmNo_Qty).Text)
                PcsPerQty = Val(GridData.Cell(Rw, 4).Text)
                FreeTaxApplied = Val(GridData.Cell(Rw, 28).Text)

                ' The registration's discount percent applies only when OfferFlagForm is 1 and the
                ' offer party's ledger group is 3; otherwise it is zeroed.
                af = DiscPer

                Dim CmpGrpRow As Integer = 0
                CurrRowsPartyGrp = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(OfferPartyCode, "'", "''") & "'")
                If CurrRowsPartyGrp.Length > 0 Then
                    CmpGrpRow = CurrRowsPartyGrp(0)("GroupID")
                End If
                If OfferFlagForm = 1 And CmpGrpRow = 3 Then

                Else
                    af = 0
                End If


                ' Strips tax from the rate and rounds to 2 places through Format. Worked: rate
                ' 224, tax 12, discount 10, qty 3 gives JJ 200.00, 20.00 discount per unit, net
                ' rate 180.00, line value 540, tax 64.80, total discount 60 and total 604.80.
                JJ = (Val(PcsPerQty) * 100) / (100 + Val(FreeTaxApplied))
                JJ = Format(JJ, ".00")

                VatRate = JJ * Val(af) / 100
                VatRate = Format(VatRate, ".00")
                NetRate = JJ - (Val(VatRate))
                NetRate = Format(NetRate, ".00")

                ' Fqty is the net line value before tax, not a quantity.
                Fqty = NetRate * ProdQty

                DiscRate = Format((NetRate * ProdQty * FreeTaxApplied / 100), ".00")
                ExtraDiscRate = VatRate * ProdQty

                TmpDp = NetRate
                op = Fqty + DiscRate
                ' Column 22 holds the total discount amount for the line.
                GridData.Cell(Rw, 22).Text = CStr(ExtraDiscRate)

            Else
                GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                GridData.Focus()
                GridData.Cell(Rw, 0).SetFocus()

            End If
        End If
        ' Column 5 gets the net unit rate for offer type 1, and the offer or master DP otherwise.
        GridData.Cell(Rw, 5).Text = Format(TmpDp, ".00")

        ' Recomputed outside the branch, so other offer types get a total of 0 because Fqty and
        ' DiscRate stay 0.
        op = Fqty + DiscRate
        GridData.Cell(Rw, 9).Text = CStr(CV)
        ' CV total uses the final quantity, so a zeroed quantity gives zero CV.
        GridData.Cell(Rw, 15).Text = CStr(CV * Val(GridData.Cell(Rw, ClmNo_Qty).Text))

        GridData.Cell(Rw, 25).Text = Format(Fqty, ".00")
        GridData.Cell(Rw, 26).Text = CStr(Fqty)
        GridData.Cell(Rw, 29).Text = Format(DiscRate, ".00")
        GridData.Cell(Rw, 30).Text = Format(op, ".00")

        ' The stamped offer UID lets later calls count this row when choosing a registration, and
        ' Load_OfferSubProd passes it to Clear_OfferProduct.
        GridData.Cell(Rw, ClmNo_OfferUID).Text = CStr(Offer_UID_)
        GridData.Cell(Rw, 33).Text = "C"
        GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase("N"))
        GridData.Cell(Rw, ClmNo_ProdTye).Text = ProdType
        GridData.Focus()
        ' Focus moves to the next row, which Load_OfferSubProd appends after this call returns
        ' True.
        GridData.Cell(Rw + 1, 0).SetFocus()

        Return True
    End Function

    ''' <summary>
    ''' Sets the free quantity of sub product row Rw from the offer's parent and sub quantities.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)

        Dim tmp As Double = Nothing
        Dim DsGetQ As DataSet
        Dim Cnt As Short = Nothing
        Dim Sql As String = Nothing
        Dim Dt As New DataTable
        DsGetQ = New DataSet
        Dim VoMngStk As String = Nothing
        Dim ParentQty As Double = Nothing
        Dim SubQty As Double = Nothing
        Dim TotalQty As Double = Nothing
        Dim FreeQty As Double = Nothing
        Cnt = 0

        VoMngStk = Trim(GridData.Cell(Rw, ClmNo_BatchNo).Text)
        Dim TmpSubProd As String = Trim(GridData.Cell(Rw, ClmNo_ProdId).Text)
        ' Unlike the count query in GetSubProductDetail, this one has no batch filter; several
        ' registrations are chosen by counting grid rows with the same sub product, batch and
        ' offer UID.
        Sql = "Select d.ParentProdQty,SubProdQty,TotalQty From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & Replace(PProdId, "'", "''") & "' and SubprodId='" & Replace(Trim(TmpSubProd), "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        Try
            If DsGetQ.Tables.Contains("Qty") Then DsGetQ.Tables("Qty").Clear()
            MyWs.RetrData(DsGetQ, "Qty", Sql, DsnName, UserName, Passw)
            Cnt = DsGetQ.Tables("Qty").Rows.Count

            If Val(Cnt) > 1 Then
                Cnt = 0
                For I As Short = 1 To GridData.Rows - 1 Step 1
                    If Trim(GridData.Cell(I, ClmNo_ProdId).Text) = Trim(TmpSubProd) And Trim(GridData.Cell(I, ClmNo_BatchNo).Text) = Trim(VoMngStk) And Val(GridData.Cell(I, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        Cnt = Cnt + 1
                    End If
                Next
            Else
                ' With a single registration the index becomes 0.
                Cnt = Cnt - 1
            End If

            If Cnt >= DsGetQ.Tables("Qty").Rows.Count Then
                ' Same wraparound as in GetSubProductDetail, keeping the index inside the fetched
                ' rows.
                Cnt = Cnt Mod DsGetQ.Tables("Qty").Rows.Count
            End If

            ParentQty = CDbl(DsGetQ.Tables("Qty").Rows(Cnt).Item("ParentProdQty"))
            SubQty = CDbl(DsGetQ.Tables("Qty").Rows(Cnt).Item("SubProdQty"))
            TotalQty = CDbl(DsGetQ.Tables("Qty").Rows(Cnt).Item("TotalQty"))
            ' Multi-offer products get SubQty times the multiplier, or SubQty once when
            ' Call_MultiOffrFreeQtyTm is false, regardless of the billed quantity.
            If Is_MultiOfferProd = True Then
                If Call_MultiOffrFreeQtyTm Then
                    FreeQty = MultiOffrFreeQtyTm * SubQty
                    TotalQty = MultiOffrFreeQtyTm * TotalQty
                Else
                    FreeQty = 1 * SubQty
                    TotalQty = 1 * TotalQty
                End If
            Else
                ' Otherwise the free quantity scales with complete parent sets: BillQty 7,
                ' ParentQty 3 and SubQty 1 give floor(2.33) = 2 free.
                tmp = BillQty / ParentQty
                tmp = Math.Floor(tmp)
                FreeQty = tmp * SubQty
                TotalQty = tmp * TotalQty
            End If

            GridData.Cell(Rw, ClmNo_Qty).Text = CStr(FreeQty)
        Catch ex As Exception
            MsgBox(ex.Message & " getoffrqty")
        End Try

    End Sub

End Class
