' Adds an offer's child products to the bill grid under a parent product and prices each one in
' its own red-highlighted row. Load_OfferSubProd reads the offer's active child registrations for
' PProdId and Offer_UID_. It writes each child's identity columns and zeroes into the grid's last
' row, then passes that row to GetSubProductDetail. GetSubProductDetail picks the matching
' registration row, checks saleability and batch, and writes the tax-exclusive rate, taxes and
' totals. A False result, or a shortage signalled through the shared IsChildStockAvailable field,
' clears all of the offer's rows and refreshes the invoice totals. CanCalc_Disc_For_NextChildProd_
' carries an unapplied commission or trade discount forward to the next child row.
Imports FlexCell.Grid
Imports System.Drawing
Imports System.Resources
Imports DevComponents.DotNetBar
Imports Microsoft.Win32
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' Expects the grid's last row to be empty, because each child is written into GridData.Rows -
    ''' 1 and a fresh row is appended only after a child succeeds.
    ''' </summary>
    Private Sub Load_OfferSubProd()
        Dim OfferSubProdDs As New DataSet
        Dim KitProdRow As Integer
        Dim LoopCnt As Integer
        Dim Loopcnt1 As Integer
        LoopCnt = 0

        ' GetSubProductDetail only ever sets this flag to False, so it must be reset here before
        ' the loop or an earlier shortage would abort this load.
        IsChildStockAvailable = True

        ' One result row per active child registration of the parent product in the current offer,
        ' with master name, MRP, HSN and UOM joined in.
        Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp,b.HSNCode,b.UOM" & _
            " FROM ChildProductRegistration as a,M_ProductMaster as b" & _
            " WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"
        MyWs.RetrData(OfferSubProdDs, "OfferDetail", Sql, DsnName, UserName, Passw)

        For Loopcnt1 = 0 To OfferSubProdDs.Tables("OfferDetail").Rows.Count - 1

            KitProdRow = GridData.Rows - 1

            ' Colours every column of the child row white on red.
            For Loopcnt = 0 To GridData.Cols - 1
                GridData.Cell(KitProdRow, Loopcnt).ForeColor = Color.White
                GridData.Cell(KitProdRow, Loopcnt).BackColor = Color.Red
            Next

            GridData.Cell(KitProdRow, ClmNo_ProdId).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("SubProdID")
            GridData.Cell(KitProdRow, 2).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("ProductName")
            GridData.Cell(KitProdRow, 3).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("MRP")
            GridData.Cell(KitProdRow, ClmNo_BatchNo).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("SubBatchNo")
            ' Column 7 holds a second copy of the batch and is the batch argument passed to
            ' GetSubProductDetail.
            GridData.Cell(KitProdRow, 7).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("SubBatchNo")
            ' Zeroes the amount columns so that any column the pricing step leaves untouched reads
            ' as 0 in later totals.
            GridData.Cell(KitProdRow, 8).Text = "0"
            GridData.Cell(KitProdRow, 9).Text = "0"
            GridData.Cell(KitProdRow, 10).Text = "0"
            GridData.Cell(KitProdRow, 11).Text = "0"
            GridData.Cell(KitProdRow, 12).Text = "0"
            GridData.Cell(KitProdRow, 14).Text = "0"
            GridData.Cell(KitProdRow, 15).Text = "0"
            GridData.Cell(KitProdRow, 16).Text = "0"
            GridData.Cell(KitProdRow, 17).Text = "0"
            GridData.Cell(KitProdRow, 18).Text = "0"
            GridData.Cell(KitProdRow, 19).Text = "0"
            GridData.Cell(KitProdRow, 20).Text = "0"
            GridData.Cell(KitProdRow, 23).Text = "0"
            GridData.Cell(KitProdRow, 24).Text = "0"
            ' A False result, like a stock shortage, removes that offer's rows and ends the load.
            If Not GetSubProductDetail(KitProdRow, Trim(GridData.Cell(KitProdRow, ClmNo_ProdId).Text), Trim(GridData.Cell(KitProdRow, 7).Text)) Then
                ' GetSubProductDetail can return False before it writes the offer UID, so it is
                ' set here because Clear_OfferProduct locates the offer's rows by this value.
                GridData.Cell(KitProdRow, ClmNo_OfferUID).Text = Offer_UID_
                Call Clear_OfferProduct(CInt(GridData.Cell(KitProdRow, ClmNo_OfferUID).Text))
                Call Display_InvoiceAmount()
                Exit Sub
            End If
            GridData.Cell(KitProdRow, ClmNo_HSNCode).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("HSNCode")
            GridData.Cell(KitProdRow, ClmNo_UOM).Text = OfferSubProdDs.Tables("OfferDetail").Rows(Loopcnt1)("UOM")
            ' A stock shortage still returns True, with the quantity zeroed and this flag cleared,
            ' so the whole offer is removed here too.
            If IsChildStockAvailable = False Then
                Call Clear_OfferProduct(CInt(GridData.Cell(KitProdRow, ClmNo_OfferUID).Text))
                Call Display_InvoiceAmount()
                Exit Sub
            Else
                ' Appends the empty row that the next child, or the next entry, will fill.
                GridData.Rows = GridData.Rows + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Prices one child row Rw and writes its amounts into the grid. It returns False when no
    ''' registration, sale permission or batch exists, and True otherwise, even when stock is short;
    ''' that case is reported through IsChildStockAvailable.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim DiscApplied As String
        Dim ExtraDisc As String
        Dim Bv As Double
        Dim MRP As Double
        Dim DP As Double
        Dim DiscPer As Double
        Dim NetAmt As Double
        Dim ExDiscAmt As Double
        Dim IGSTAmt, CGSTAmt, SGSTAmt As Double
        Dim CardIssue As String
        Dim CardIssueAmt As Double
        Dim BvApplied As String
        Dim ProdType As String
        Dim OfferDp As Double
        Dim OType As String
        Dim SubProdMDs As New DataSet
        Dim MngStock As Object
        Dim ProductOfferId As Short
        Dim CardIssueVal As String
        Dim ProdRemain As Short
        Dim IsCommssnAsTDisc_OR_TDisc As Object
        Dim CommssnOn_OR_TDiscOn As String
        Dim CommissionPer As Double
        Dim PartyDiscAmt As Double
        Dim TaxApplied As String
        DiscPer = 0
        CGSTAmt = 0
        IGSTAmt = 0
        ProdType = ""
        MngStock = ""
        CardIssueVal = ""
        IsCommssnAsTDisc_OR_TDisc = "N"
        CommssnOn_OR_TDiscOn = "N"
        ProductOfferId = 0
        Dim OriSubBatchNo As String
        OriSubBatchNo = SubBatchNo

        ' OfferDp comes back as 0 for Company 'M' rows and as the registration DP otherwise; OType
        ' carries Company for the DP choice further down.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If SubProdMDs.Tables.Contains("ChildProductRegistration") Then SubProdMDs.Tables("ChildProductRegistration").Clear()
        MyWs.RetrData(SubProdMDs, "ChildProductRegistration", Sql, DsnName, UserName, Passw)

        ' The function's result is never assigned on this path, so it returns the Boolean default
        ' False.
        If SubProdMDs.Tables("ChildProductRegistration").Rows.Count = 0 Then Exit Function
        ' Counts the registrations that share this exact product, batch and offer, which decides
        ' which registration row this grid row uses.
        Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(OriSubBatchNo), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
        If SubProdMDs.Tables.Contains("CountChildProducts") Then SubProdMDs.Tables("CountChildProducts").Clear()
        MyWs.RetrData(SubProdMDs, "CountChildProducts", Sql, DsnName, UserName, Passw)
        Dim ChildLoopBreak As Object = 0
        If SubProdMDs.Tables("CountChildProducts").Rows.Count > 0 Then
            ChildLoopBreak = SubProdMDs.Tables("CountChildProducts").Rows.Count
            ' With several registrations for the same product and batch, the index becomes the
            ' number of grid rows already holding that product, batch and offer UID, so repeated
            ' occurrences walk through the registrations in turn.
            If Val(ChildLoopBreak) > 1 Then
                ChildLoopBreak = 0
                For ProdRemain = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(ProdRemain, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(ProdRemain, ClmNo_BatchNo).Text) = Trim(OriSubBatchNo) And Val(GridData.Cell(ProdRemain, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        ChildLoopBreak = ChildLoopBreak + 1
                    End If
                Next
            Else
                ' With exactly one matching registration the index becomes 0; with none it stays
                ' at its initial 0.
                ChildLoopBreak = ChildLoopBreak - 1
            End If
        End If

        ' The count wraps around the row count. Example: 3 registration rows and 4
        ' earlier matches give index 1.
        ChildLoopBreak = ChildLoopBreak Mod SubProdMDs.Tables("ChildProductRegistration").Rows.Count
        MngStock = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("MngStock")
        CardIssueVal = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("IsSallable")
        If Trim(UCase(MngStock)) = "I" And Trim(UCase(CardIssueVal)) = "N" Then
            MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
            Return False
        End If
        ProductOfferId = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("ProductOfferId")
        TaxApplied = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("TaxApplied")
        BvApplied = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("BvApplied")
        CardIssue = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("isCardIssue")
        ExtraDisc = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("IsDiscount")
        OfferDp = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("OfferDp")
        OType = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("OType")
        ProdType = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("ProdType")
        ' Stock mode B with a non-sallable, type-N child is treated as a kit (K).
        If Trim(UCase(MngStock)) = "B" And Trim(UCase(CardIssueVal)) = "N" And Trim(UCase(ProdType)) = "N" Then
            ProdType = "K"
        End If

        DiscPer = SubProdMDs.Tables("ChildProductRegistration").Rows(ChildLoopBreak).Item("DiscPer")

        ' ProductOfferId selects the batch lookup: 2 takes Bv from the product master, 1 takes
        ' Val1 from the barcode batch and also requires a category match.
        If ProductOfferId = 2 Then
            Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount" & _
                 " from M_ProductMaster as a,M_BarcodeMaster as b" & _
                 " where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "'" & _
                 " and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "'" & _
                 " and b.ActiveStatus='Y' "
        ElseIf ProductOfferId = 1 Then

            Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount" & _
                  " from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c" & _
                  " where a.ProdId=b.ProdId  and a.ProdId='" & Replace(SubProdId, "'", "''") & "'" & _
                  " and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "'" & _
                  " And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
        End If

        MyWs.RetrData(SubProdMDs, "M_ProductMaster", Sql, DsnName, UserName, Passw)

        ' No active batch row for the product means the child cannot be billed.
        If SubProdMDs.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
            Return False
        Else
            GetSubProductDetail = True
        End If
        If SubProdMDs.Tables("M_ProductMaster").Rows.Count > 0 Then
            MRP = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("MRP")
            Bv = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("Cv")
            DiscApplied = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")
            ' Uses the master DP only when the offer price is 0 on an M-type offer; otherwise the
            ' offer's own price wins.
            If OfferDp = 0 And OType = "M" Then
                DP = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("DP")
            Else
                DP = OfferDp
            End If
            ' Bv is carried only when the registration applies it; otherwise the row earns 0.
            If BvApplied = "Y" Then
                Bv = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("Cv")
            Else
                Bv = 0
            End If
            If CardIssue = "Y" Then
                CardIssueAmt = SubProdMDs.Tables("M_ProductMaster").Rows(0).Item("Cv")
            Else
                CardIssueAmt = 0
            End If
            ' The tax percentages below are read back from the row after LoadMemTax, so this call
            ' must come first.
            Call LoadMemTax(Rw, TaxApplied)
            Dim TAmount, CGST_Per, IGST_Per As Double
            TAmount = Val(GridData.Cell(Rw, 28).Text)
            CGST_Per = Val(GridData.Cell(Rw, ClmNo_CGST).Text)
            IGST_Per = Val(GridData.Cell(Rw, ClmNo_IGST).Text)


            GridData.Cell(Rw, 21).Text = DiscPer
            ' This ProdType value stays in the IsKit column only for the calls in between; it is
            ' overwritten with N before the function returns.
            GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase(ProdType))

            If ProductOfferId = 1 Then
                GridData.Cell(Rw, 4).Text = DP
                Call GetOfferQty(Rw)
                ' A shortage keeps the row but zeroes its quantity and raises the flag the caller
                ' checks.
                If Not Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, "", "") Then
                    GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                    IsChildStockAvailable = False
                End If

                ' Commission percent for the offer's group, or 0 when M_PartyDiscount has no row
                ' for it.
                Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                MyWs.RetrData(SubProdMDs, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
                CommissionPer = 0
                If SubProdMDs.Tables("M_PartyDiscount").Rows.Count > 0 Then CommissionPer = SubProdMDs.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                If DiscApplied = "Y" Then
                    Dim ExtraDiscAmt As Double
                    ' Example: DP 200 at 10% commission gives 180; with an extra discount of 20
                    ' and 18% total tax, this becomes 160 * 100 / 118 = 135.59.
                    PartyDiscAmt = DP * CommissionPer / 100
                    DP = DP - PartyDiscAmt
                    ExtraDiscAmt = GetExtraDiscount(SubProdId)
                    If ExtraDiscAmt > 0 Then
                        DP = DP - ExtraDiscAmt
                        DP = Val(DP) / (100 + (Val(TAmount) + Val(CGST_Per) + Val(IGST_Per))) * 100
                    End If
                End If

                Dim AmtWithoutGst As Double
                Dim GroupDisc As Double
                Dim ChildNetRate As Double
                Dim Qty As Double
                Dim SchNetAmt As Double
                Dim ItemRate As Double
                Dim DiscForPartyGrp As Double
                Dim CommTdisc As Double

                ExDiscAmt = 0
                SGSTAmt = 0
                ItemRate = 0
                GroupDisc = 0
                CommTdisc = 0
                AmtWithoutGst = 0
                ' ChildNetRate is the DP written to column 4 above, before any commission or extra
                ' discount.
                Qty = Val(GridData.Cell(Rw, ClmNo_Qty).Text)
                ChildNetRate = Val(GridData.Cell(Rw, 4).Text)
                TAmount = Val(GridData.Cell(Rw, 28).Text)
                DiscForPartyGrp = DiscPer

                Dim ChildPurd As Integer = 0
                Dim ExtDiscParyCode As DataRow() = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(OfferPartyCode, "'", "''") & "'")
                If ExtDiscParyCode.Length > 0 Then ChildPurd = ExtDiscParyCode(0)("GroupID")

                ' The discount percent survives only for form flag 1 with a party in ledger group
                ' 3; otherwise it is zeroed.
                If OfferFlagForm = 1 And ChildPurd = 3 Then
                Else
                    DiscForPartyGrp = 0
                End If

                ' A child row filled here ends with N in IsKit, so when the previous row is such a
                ' child, only the carry flag enables this block.
                If GridData.Cell(Rw - 1, ClmNo_IsKit).Text = "Y" Or CanCalc_Disc_For_NextChildProd_ = True Then
                    If Val(GridData.Cell(Rw - 1, ClmNo_OfferUID).Text) = Val(Offer_UID_) Then
                        If Val(ChildNetRate) > 0 Then
                            Dim Str_CTDI As String : Str_CTDI = ""
                            Str_CTDI = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(PProdId), CInt(Val(TxtPartyGroupId.Text)), Val(ChildNetRate), Val(0), Trim("Y"))
                            ' The result holds four semicolon-separated fields: discount percent,
                            ' commission or trade-discount amount, the as-discount flag and its
                            ' basis.
                            Dim split() As String = Str_CTDI.Split(";"c)
                            DiscForPartyGrp = split(0)
                            CommTdisc = split(1)
                            IsCommssnAsTDisc_OR_TDisc = split(2)
                            CommssnOn_OR_TDiscOn = split(3)
                            ' Example: an amount of 30 for Qty 2 and PQty 1 gives 30 / 2 * 1 = 15
                            ' per child row.
                            If Val(CommTdisc) > 0 Then CommTdisc = Val(CommTdisc) / Val(Qty)
                            CommTdisc = Math.Round((CommTdisc * Val(PQty)), 2)
                            ' A discount larger than the child's rate is dropped and the flag is
                            ' raised, so the next child row of the offer tries to absorb it
                            ' instead.
                            If Val(ChildNetRate) < Val(CommTdisc) Then
                                CanCalc_Disc_For_NextChildProd_ = True
                                CommTdisc = 0
                            Else
                                CanCalc_Disc_For_NextChildProd_ = False
                            End If
                        End If
                    End If
                End If


                ChildNetRate = Math.Round(Val(ChildNetRate) - Val(CommTdisc), 2)

                ' Both branches produce the same tax-exclusive ItemRate; bases A and P also
                ' replace ChildNetRate with it. Example: 85 with 18% total tax gives 85 * 100 /
                ' 118 = 72.03.
                If Trim(CommssnOn_OR_TDiscOn) = "A" Or Trim(CommssnOn_OR_TDiscOn) = "P" Then
                    ChildNetRate = Math.Round((Val(ChildNetRate) * 100) / (100 + (Val(TAmount) + Val(CGST_Per) + Val(IGST_Per))), 2)
                    ItemRate = ChildNetRate
                Else
                    ItemRate = Math.Round((Val(ChildNetRate) * 100) / (100 + (Val(TAmount) + Val(CGST_Per) + Val(IGST_Per))), 2)
                End If
                ' Format rounds to two decimals before the value converts back to Double, so every
                ' later amount is built from the rounded rate.
                ItemRate = Format(ItemRate, ".00")
                AmtWithoutGst = ItemRate
                AmtWithoutGst = Format(AmtWithoutGst, ".00")
                GroupDisc = Val(CommTdisc)

                ' Example: rate 72.03, Qty 2, 9% in column 28 and 9% CGST give net 144.06, taxes
                ' 12.97 each and a gross of 170.00.
                NetAmt = AmtWithoutGst * Qty
                ExDiscAmt = (AmtWithoutGst * Qty * TAmount) / 100
                ExDiscAmt = Format(ExDiscAmt, ".00")
                CGSTAmt = AmtWithoutGst * Qty * Val(CGST_Per) / 100
                CGSTAmt = Format(CGSTAmt, ".00")
                IGSTAmt = AmtWithoutGst * Qty * Val(IGST_Per) / 100
                IGSTAmt = Format(IGSTAmt, ".00")

                ' The scheme amount is the per-unit discount actually taken multiplied by the
                ' quantity.
                SchNetAmt = GroupDisc * Qty

                DP = AmtWithoutGst
                SGSTAmt = Val(NetAmt) + Val(ExDiscAmt) + Val(CGSTAmt) + Val(IGSTAmt)
                GridData.Cell(Rw, 22).Text = SchNetAmt
            Else
                ' Any ProductOfferId other than 1 leaves the row at zero quantity and zero
                ' amounts, and returns focus to the grid.
                GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                GridData.Focus()
                GridData.Cell(Rw, 0).SetFocus()
            End If
        End If
        ' Recomputed here so both branches write a consistent gross; in the non-1 branch all parts
        ' are still 0.
        SGSTAmt = Val(NetAmt) + Val(ExDiscAmt) + Val(CGSTAmt) + Val(IGSTAmt)
        GridData.Cell(Rw, 5).Text = Format(DP, ".00")
        GridData.Cell(Rw, 9).Text = Bv
        ' Column 15 holds the row's total Bv, which is the unit Bv times the final quantity.
        GridData.Cell(Rw, 15).Text = Bv * Val(GridData.Cell(Rw, ClmNo_Qty).Text)
        GridData.Cell(Rw, 25).Text = Format(NetAmt, ".00")
        GridData.Cell(Rw, 26).Text = NetAmt
        GridData.Cell(Rw, 29).Text = Format(ExDiscAmt, ".00")
        GridData.Cell(Rw, ClmNo_CGSTAmt).Text = Format(CGSTAmt, ".00")
        GridData.Cell(Rw, ClmNo_IGSTAmt).Text = Format(IGSTAmt, ".00")
        GridData.Cell(Rw, 30).Text = Format(SGSTAmt, ".00")
        GridData.Cell(Rw, ClmNo_OfferUID).Text = Offer_UID_
        GridData.Cell(Rw, 33).Text = "C"
        ' Overwrites the ProdType value written to this column earlier, so every child row filled
        ' here ends with N.
        GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase("N"))
        GridData.Cell(Rw, ClmNo_ProdTye).Text = ProdType
        GridData.Cell(Rw, ClmNo_IsCommssnAsTDisc).Text = Trim(UCase(IsCommssnAsTDisc_OR_TDisc))
        GridData.Cell(Rw, ClmNo_CommssnOn).Text = Trim(UCase(CommssnOn_OR_TDiscOn))
        GridData.Cell(Rw, ClmNo_IsVoucherProd).Text = Trim(UCase(IsVocherProd_))
        GridData.Focus()
        ' Moves focus to the row after this one, which the caller appends when the child succeeds.
        GridData.Cell(Rw + 1, 0).SetFocus()
    End Function
End Class
