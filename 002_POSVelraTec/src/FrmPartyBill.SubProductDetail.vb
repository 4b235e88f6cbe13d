Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Coloumn No For New Tab Order Of grid Header Details INSERT/Delete Column ONLY GridData Control Coloumn"

#End Region

    ''' <summary>
    ''' Fills grid row Rw for one child product of the parent PProdId under offer Offer_UID_. It
    ''' picks an offer registration row, reads price and flags from the product master, and writes
    ''' unit price, tax and totals into the row. It returns False with no grid change when no active
    ''' registration matches, and False with a message when the item is not sellable or has no
    ''' batch. Otherwise it returns True and moves focus to the next row.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        Dim MngStock As Object
        Dim Ds As New DataSet
        Dim Dp, IGSTAmt, CGSTAmt As Double
        Dim ret As Boolean
        Dim Mrp As Double
        Dim Cv As Double
        Dim CurStk As Double
        Dim IsDisc, ChildIsDisc, BatchPartyType_, CardIssue As String
        Dim ProductOfferId As Short
        Dim ExtraDisc As Double
        Dim Comm As Double
        Dim TotAmt As Double
        Dim Total_Amt As Double
        Dim IsSallabel As String
        Dim TaxType As Double
        Dim CGST, IGST As Double
        Dim BVApplied_ As String
        Dim TaxApplied As String
        Dim ProdType As String
        Dim CardIssue_Amt As Double
        Dim DiscPerc, DiscAmt As Double
        Dim Child_Offer_By As Object
        Dim Child_Disc_On As String
        Dim QTY As Double

        Comm = 0
        CGSTAmt = 0
        IGSTAmt = 0
        Child_Offer_By = "N"
        Child_Disc_On = "N"
        ProdType = ""
        MngStock = ""
        IsSallabel = ""
        Dim POffer As Object = 0
        ProductOfferId = 0
        Dim Child_ScanBatch As String
        Child_ScanBatch = SubBatchNo

        ' Joins each child registration to its active offer master row. OfferDp is 0 for company
        ' 'M', so the product master DP is used later. OType carries the company code.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and a.ParentProdId='" & Replace(PProdId, "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        If Ds.Tables.Contains("ChildProductRegistration") Then Ds.Tables("ChildProductRegistration").Clear()
        MyWs.RetrData(Ds, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
        If Ds.Tables("ChildProductRegistration").Rows.Count = 0 Then
            Return False
        End If

        ' Narrows the same registration to the scanned batch. The number of rows found decides
        ' which row of the first result is used.
        Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & Replace(SubProdId, "'", "''") & "' and ParentProdId='" & Replace(PProdId, "'", "''") & "' And SubBatchNo='" & Replace(Trim(Child_ScanBatch), "'", "''") & "' AND UID='" & Offer_UID_ & "'"
        If Ds.Tables.Contains("CountChildProducts") Then Ds.Tables("CountChildProducts").Clear()
        MyWs.RetrData(Ds, "CountChildProducts", Sql, DsnName, UserName, Passw)
        ' With one batch match, POffer is 0. With several, POffer counts the grid rows that
        ' already hold this product, batch and offer, so each repeat scan takes the next
        ' registration row. With no match, POffer stays 0.
        If Ds.Tables("CountChildProducts").Rows.Count > 0 Then
            POffer = Ds.Tables("CountChildProducts").Rows.Count
            If Val(POffer) > 1 Then
                POffer = 0
                For RowNo As Short = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(RowNo, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(RowNo, ClmNo_BatchNo).Text) = Trim(Child_ScanBatch) And Val(GridData.Cell(RowNo, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        POffer += 1
                    End If
                Next
            Else
                POffer = POffer - 1
            End If
        End If
        ' Wraps POffer into range. For example, 3 registration rows and 4 matching grid rows give
        ' 4 Mod 3 = 1.
        If POffer >= Ds.Tables("ChildProductRegistration").Rows.Count Then
            POffer = POffer Mod Ds.Tables("ChildProductRegistration").Rows.Count
        End If

        MngStock = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("MngStock")
        IsSallabel = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("IsSallable")
        ' Stock kind "I" with IsSallable "N" stops the row here with a message.
        If Trim(UCase(MngStock)) = "I" And Trim(UCase(IsSallabel)) = "N" Then
            MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
            Return False
        End If
        ProductOfferId = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("ProductOfferId")
        TaxApplied = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("TaxApplied")
        BVApplied_ = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("BvApplied")
        CardIssue = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("isCardIssue")
        ChildIsDisc = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("IsDiscount")
        TaxType = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("OfferDp")
        BatchPartyType_ = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("OType")
        ProdType = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("ProdType")
        ' A "B" stock kind that is not sellable and has type "N" is entered as a kit, "K".
        If Trim(UCase(MngStock)) = "B" And Trim(UCase(IsSallabel)) = "N" And Trim(UCase(ProdType)) = "N" Then
            ProdType = "K"
        End If
        ' DiscPer from the registration is written to column 21 below.
        Comm = Ds.Tables("ChildProductRegistration").Rows(POffer).Item("DiscPer")

        ' The product query depends on ProductOfferId. Both forms match the batch already in the
        ' row's batch column, not SubBatchNo.
        If ProductOfferId = 2 Then
            Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' and b.ActiveStatus='Y' "
        ElseIf ProductOfferId = 1 Then
            Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                   " and a.ProdId='" & Replace(SubProdId, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(Rw, ClmNo_BatchNo).Text, "'", "''") & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
        End If
        MyWs.RetrData(Ds, "M_ProductMaster", Sql, DsnName, UserName, Passw)
        ' No active product and batch row means the batch must be created first.
        If Ds.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
            Return False
        Else
            ret = True
            Dim STButton As Double
            If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
                Mrp = Ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
                Cv = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv")
                IsDisc = Ds.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")

                ' TaxType holds OfferDp. For company 'M' it is 0, so the product master DP is
                ' used; otherwise the offer price is used.
                If TaxType = 0 And BatchPartyType_ = "M" Then Dp = Ds.Tables("M_ProductMaster").Rows(0).Item("DP") Else Dp = TaxType
                ' CV is counted only when BV applies. The card issue amount also comes from the CV
                ' column, but only when isCardIssue is "Y".
                If BVApplied_ = "Y" Then Cv = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv") Else Cv = 0
                If CardIssue = "Y" Then CardIssue_Amt = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv") Else CardIssue_Amt = 0

                ' LoadTax fills the tax columns only when tax applies and the invoice type is "V".
                ' In every other case column 27 gets "E" and all rates and amounts are set to 0.
                If TaxApplied = "Y" And Trim(UCase(InvoiceType_)) = "V" Then
                    LoadTax(Rw)
                Else 'STax="N"
                    GridData.Cell(Rw, 27).Text = "E"
                    GridData.Cell(Rw, 28).Text = 0
                    GridData.Cell(Rw, 29).Text = 0
                    GridData.Cell(Rw, ClmNo_CGST).Text = 0
                    GridData.Cell(Rw, ClmNo_CGSTAmt).Text = 0
                    GridData.Cell(Rw, ClmNo_IGST).Text = 0
                    GridData.Cell(Rw, ClmNo_IGSTAmt).Text = 0
                End If
                ' Rates are read back from the row, so the maths below uses whatever LoadTax or
                ' the zeroing wrote.
                STButton = Val(GridData.Cell(Rw, 28).Text)
                CGST = Val(GridData.Cell(Rw, ClmNo_CGST).Text)
                IGST = Val(GridData.Cell(Rw, ClmNo_IGST).Text)

                GridData.Cell(Rw, 21).Text = Comm
                GridData.Cell(Rw, ClmNo_ProdTye).Text = Trim(UCase(ProdType))
                ' Only offer type 1 is priced here. Any other type gets quantity 0, and its totals
                ' are written as 0 below.
                If ProductOfferId = 1 Then
                    ' Column 4 gets the offer price before GetOfferQty runs. It is read back below
                    ' as OfferQTY.
                    GridData.Cell(Rw, 4).Text = Dp  '---Offer Price  
                    GetOfferQty(Rw)
                    ' On a stock shortfall, Check_CurrentStock has already shown its message. The
                    ' row keeps quantity 0, and IsChildStockAvailable is cleared.
                    If Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, Trim(SoldBy), Trim(GridData.Cell(Rw, 2).Text)) = False Then
                        GridData.Cell(Rw, ClmNo_Qty).Text = "0" : IsChildStockAvailable = False
                    End If
                    ' The commission for OfferGroupId is the discount percentage; with no row it
                    ' is 0.
                    Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                    MyWs.RetrData(Ds, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
                    DiscPerc = 0
                    If Ds.Tables("M_PartyDiscount").Rows.Count > 0 Then
                        DiscPerc = Ds.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    End If
                    ' For example, DP 200 at 10% gives 180. An extra discount of 5 puts 175 in
                    ' column 4. Dp then becomes 175 / (100 + 12) * 100 = 156.25 when column 28
                    ' holds 12.
                    If IsDisc = "Y" Then
                        DiscAmt = Dp * DiscPerc / 100
                        Dp = Dp - DiscAmt
                        'Extra Discount
                        Dim ExtraDiscAmt As Double = GetExtraDiscount(SubProdId)
                        GridData.Cell(Rw, 4).Text = Dp - ExtraDiscAmt
                        If ExtraDiscAmt > 0 Then
                            Dp = Dp - ExtraDiscAmt
                            Dp = Dp / (100 + STButton) * 100
                        Else
                            Dp = Dp
                        End If
                    End If
                    Dim oNetPrice As Double
                    Dim OfferQTY As Double
                    Dim Offer_UP As Double
                    Dim TotDisc As Double
                    Dim TDiscAmt As Double
                    Dim DisPer As Double
                    ExtraDisc = 0
                    TotAmt = 0
                    oNetPrice = 0
                    TotDisc = 0
                    TDiscAmt = 0
                    Offer_UP = 0
                    QTY = Val(GridData.Cell(Rw, ClmNo_Qty).Text)
                    ' OfferQTY holds the price from column 4, not a quantity.
                    OfferQTY = Val(GridData.Cell(Rw, 4).Text)
                    STButton = Val(GridData.Cell(Rw, 28).Text)
                    DisPer = Comm
                    Dim NowPartyGroupId As Integer = 0
                    ' DisPer keeps the registration discount only when OfferFlagForm is 1 and the
                    ' offer party's ledger group is 3.
                    Dim DR() As DataRow = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & OfferPartyCode & "'")
                    If DR.Length > 0 Then NowPartyGroupId = DR(0)("GroupID")
                    If OfferFlagForm = 1 And NowPartyGroupId = 3 Then
                    Else
                        DisPer = 0
                    End If
                    PartyState_TaxPer_ = 0
                    ' The total discount is tried only when the row above is a kit, or a discount
                    ' was carried over from the previous child, and the row above belongs to the
                    ' same offer.
                    If GridData.Cell(Rw - 1, ClmNo_IsKit).Text = "Y" Or CanCalc_Disc_For_NextChildProd_ Then
                        If Val(GridData.Cell(Rw - 1, ClmNo_OfferUID).Text) = Val(Offer_UID_) Then
                            If Val(OfferQTY) > 0 Then
                                Dim STest As String = "" : Dim TDisc As Double = 0
                                STest = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(PProdId), Val(TxtPartyGroupId.Text), Val(OfferQTY), Val(0), Trim("Y"))
                                ' The result string is split on ";" into discount percent, total
                                ' discount, offer-by code and discount-on code, in that order.
                                Dim ST_Split() As String = STest.Split(";")
                                DisPer = ST_Split(0) : TDiscAmt = ST_Split(1) : Child_Offer_By = ST_Split(2) : Child_Disc_On = ST_Split(3)

                                If True Then '---Calculate Total Dicount
                                    ' Converts the total discount to a per-unit amount and scales
                                    ' it by PQty. For example, 30 over QTY 3 is 10 a unit, times
                                    ' PQty 2 gives 20.
                                    If Val(TDiscAmt) > 0 Then TDiscAmt = Val(TDiscAmt) / Val(QTY)
                                    TDiscAmt = Math.Round(TDiscAmt * Val(PQty), 2)
                                End If
                                ' A discount larger than this child's price is not taken here. The
                                ' flag is set so the next child row of the same offer tries it
                                ' instead.
                                If Val(OfferQTY) < Val(TDiscAmt) Then
                                    CanCalc_Disc_For_NextChildProd_ = True
                                    TDiscAmt = 0
                                Else
                                    CanCalc_Disc_For_NextChildProd_ = False
                                End If
                            End If
                        End If
                    End If
                    OfferQTY = Math.Round(Val(OfferQTY) - Val(TDiscAmt), 2)


                    ' Both branches take tax out of the discounted price. For example, 112 with a
                    ' total rate of 12 gives 100.00. Discount-on "A" or "P" also overwrites
                    ' OfferQTY with that figure.
                    If Trim(Child_Disc_On) = "A" Or Trim(Child_Disc_On) = "P" Then
                        OfferQTY = Math.Round(Val(OfferQTY) * 100 / (100 + (Val(STButton) + Val(CGST) + Val(IGST))), 2)
                        oNetPrice = OfferQTY
                    Else
                        oNetPrice = Math.Round(Val(OfferQTY) * 100 / (100 + (Val(STButton) + Val(CGST) + Val(IGST))), 2)
                    End If

                    ' Formatting with ".00" and assigning back to a Double keeps two decimals.
                    oNetPrice = Format((oNetPrice), ".00")
                    Offer_UP = oNetPrice
                    ' The condition is always True, so the unit price stays the net price and
                    ' TotDisc is the per-row discount worked out above.
                    If True Then
                        Offer_UP = Format((Offer_UP), ".00") : TotDisc = Val(TDiscAmt)
                    Else
                        'Calculate Total Dicount
                        TotDisc = oNetPrice * Val(DisPer) / 100
                        TotDisc = Format((TotDisc), ".00")
                        'Calculate UP After Dicount
                        Offer_UP = oNetPrice - Val(TotDisc)
                        Offer_UP = Format((Offer_UP), ".00")
                    End If

                    ' For example, unit price 100, quantity 2 and rate 12 give 200, then ExtraDisc
                    ' 24 and a total of 224. ExtraDisc is the amount at the column 28 rate.
                    Total_Amt = Offer_UP * QTY

                    ExtraDisc = Format(((Offer_UP * QTY * STButton) / 100), ".00")
                    CGSTAmt = Format(((Offer_UP * QTY * Val(CGST)) / 100), ".00")
                    IGSTAmt = Format(((Offer_UP * QTY * Val(IGST)) / 100), ".00")
                    TDiscAmt = TotDisc * QTY
                    ' Dp is replaced by the final unit price. That value goes to column 5 below.
                    Dp = Offer_UP
                    TotAmt = Val(Total_Amt) + Val(ExtraDisc) + Val(CGSTAmt) + Val(IGSTAmt)
                    GridData.Cell(Rw, 22).Text = TDiscAmt
                Else
                    GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                    GridData.Focus()
                    GridData.Cell(Rw, 0).SetFocus()
                End If
            End If

            ' Recomputed outside the branch so every path writes the same columns. Rows not priced
            ' above get totals of 0.
            TotAmt = Val(Total_Amt) + Val(ExtraDisc) + Val(CGSTAmt) + Val(IGSTAmt)
            GridData.Cell(Rw, 5).Text = Format(Dp, ".00")
            GridData.Cell(Rw, 8).Text = Cv
            ' Column 14 is CV times the row's current quantity, which may already have been set to
            ' 0.
            GridData.Cell(Rw, 14).Text = Cv * Val(GridData.Cell(Rw, ClmNo_Qty).Text)
            GridData.Cell(Rw, 25).Text = Format(Total_Amt, ".00")
            GridData.Cell(Rw, 26).Text = Total_Amt
            GridData.Cell(Rw, 29).Text = Format(ExtraDisc, ".00")
            GridData.Cell(Rw, ClmNo_CGSTAmt).Text = Format(CGSTAmt, ".00")
            GridData.Cell(Rw, ClmNo_IGSTAmt).Text = Format(IGSTAmt, ".00")
            GridData.Cell(Rw, 30).Text = Format(TotAmt, ".00")

            ' Tags the row with the offer UID and marks it as a child ("C") and not a kit. Later
            ' rows read these tags to match the offer and decide on the carried discount.
            GridData.Cell(Rw, ClmNo_OfferUID).Text = Offer_UID_
            GridData.Cell(Rw, 32).Text = "C"
            GridData.Cell(Rw, ClmNo_IsKit).Text = Trim(UCase("N")) ' IsKit
            GridData.Cell(Rw, ClmNo_ProdTye).Text = ProdType
            GridData.Cell(Rw, 35).Text = Trim(UCase(Child_Offer_By))
            GridData.Cell(Rw, 36).Text = Trim(UCase(Child_Disc_On))

            GridData.Focus()
            ' Focus moves to the start of the next row, ready for the next scan.
            GridData.Cell(Rw + 1, 0).SetFocus()
        End If
        Return ret
    End Function
End Class
