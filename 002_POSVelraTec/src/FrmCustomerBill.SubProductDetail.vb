Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports FlexCell
Imports Microsoft.VisualBasic
Imports System.Object
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Class Level Variables"
#End Region
#Region "Grid Tax Collumn"
#End Region

    ''' <summary>
    ''' Loads the sub-products registered for offer Offer_UID_ under parent product PProdId into the
    ''' grid, one row per sub-product. Each one is written into the last grid row, which serves as
    ''' the empty entry row. A new empty row is appended after each success, so the grid keeps
    ''' ending with an entry row.
    ''' </summary>
    Private Sub Load_OfferSubProd()
        Dim Ds As New DataSet
        Dim I As Integer
        I = 0
        ' Reset before the loop. GetSubProductDetail clears it when a sub-product fails the stock
        ' check, and that ends the loading below.
        IsChildStockAvailable = True
        ' Only active registrations whose SubProdID exists in M_ProductMaster are returned.
        ' DISTINCT drops rows that are identical in every selected column.
        Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate," & _
              "a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus," & _
              "a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable" & _
              ",b.ProductName,b.MRP,b.DP as ProdDp,b.HSNCode,b.UOM " & _
              "FROM ChildProductRegistration as a,M_ProductMaster as b" & _
             " WHERE a.SubProdID=b.ProdID" & _
             " AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & PProdId & "'"
        MyWs.RetrData(Ds, "OfferDetail", Sql, DsnName, UserName, Passw)

        Dim R As Integer
        For K = 0 To Ds.Tables("OfferDetail").Rows.Count - 1
            ' R is the last row, which is the trailing empty entry row that this sub-product
            ' fills.
            R = GridData.Rows - 1
            ''''''''''''''''''''''''''''''''''''''''''''''''''''This coding is used to assign colors to an extra row added in the grid''''''''''''''''''''''''''''''''''''''''

            For J = 0 To GridData.Cols - 1
                ' Every column of the row is painted white on red, which marks it as an offer row.
                GridData.Cell(R, J).ForeColor = Color.White
                GridData.Cell(R, J).BackColor = Color.Red
            Next
            '-------------------------Assigned value in cell------------'

            GridData.Cell(R, ClmNo_ProdId).Text = Ds.Tables("OfferDetail").Rows(K).Item("SubProdID")
            GridData.Cell(R, 2).Text = Ds.Tables("OfferDetail").Rows(K).Item("ProductName")
            GridData.Cell(R, 3).Text = Ds.Tables("OfferDetail").Rows(K).Item("MRP")
            GridData.Cell(R, ClmNo_BatchNo).Text = Ds.Tables("OfferDetail").Rows(K).Item("SubBatchNo")
            ' Column 7 carries the same batch number. It is the value passed to
            ' GetSubProductDetail as the sub batch number.
            GridData.Cell(R, 7).Text = Ds.Tables("OfferDetail").Rows(K).Item("SubBatchNo")
            ' The numeric columns start at zero. GetSubProductDetail later overwrites several of
            ' them with computed values.
            GridData.Cell(R, 8).Text = "0"
            GridData.Cell(R, 9).Text = "0"
            GridData.Cell(R, 10).Text = "0"
            GridData.Cell(R, 11).Text = "0"
            GridData.Cell(R, 12).Text = "0"
            GridData.Cell(R, 14).Text = "0"
            GridData.Cell(R, 15).Text = "0"
            GridData.Cell(R, 16).Text = "0"
            GridData.Cell(R, 17).Text = "0"
            GridData.Cell(R, 18).Text = "0"
            GridData.Cell(R, 19).Text = "0"
            GridData.Cell(R, 20).Text = "0"
            GridData.Cell(R, 23).Text = "0"
            GridData.Cell(R, 24).Text = "0"
            ' When the detail cannot be loaded, the row count drops back to R and one row is added
            ' again. This happens when no registration matches, the product is not saleable, or no
            ' batch exists. The next sub-product then reuses index R.
            If Not GetSubProductDetail(R, Trim(GridData.Cell(R, ClmNo_ProdId).Text), Trim(GridData.Cell(R, 7).Text)) Then
                ' The partly filled row is replaced by a fresh empty entry row.
                GridData.Rows = R
                GridData.Rows += 1
                Continue For
            End If
            ' HSN code and UOM come from this method's own product master join, not from
            ' GetSubProductDetail.
            GridData.Cell(R, ClmNo_HSNCode).Text = Ds.Tables("OfferDetail").Rows(K).Item("HSNCode")
            GridData.Cell(R, ClmNo_UOM).Text = Ds.Tables("OfferDetail").Rows(K).Item("UOM")
            ' A failed stock check on this sub-product abandons the rest of the offer.
            ' Clear_OfferProduct receives the offer UID written on the row, the invoice amount is
            ' redisplayed, and no further sub-products are loaded.
            If IsChildStockAvailable = False Then
                Clear_OfferProduct(GridData.Cell(R, ClmNo_OfferUID).Text)
                Display_InvoiceAmount()
                Exit Sub
            Else
                ' Appending a row leaves a fresh empty entry row for the next sub-product.
                GridData.Rows += 1
            End If
        Next K
    End Sub
    ''' <summary>
    ''' Fills the price, value, tax and quantity columns of grid row Rw for one offer sub-product
    ''' and returns True once the row is filled. It returns False without filling in three cases: no
    ''' active registration matches, the registration has stock type "I" and is not saleable, or the
    ''' product has no active batch.
    ''' </summary>
    Private Function GetSubProductDetail(ByVal Rw As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean
        '*** Declaration and Assigning
        Dim OfTax As String
        Dim OfDisc As String
        Dim OfBv As String
        Dim McqPer As Double
        Dim OfferDp As Double
        Dim McqAmt As Double
        Dim OfIsCardIssue As String
        Dim AvlQty As Double
        Dim Disc_Per As Double = 0
        Dim SubProdMrp As Double
        Dim SubProdCv As Double
        Dim SubProdCard As Double
        Dim McqDisc As Double
        Dim SubProdDisc As String
        Dim SaleStatus As String = ""
        Dim Ds As New DataSet
        Dim OfType As String
        Dim Disc As Double
        Dim VatPer As Double
        Dim ProdType As String = ""
        Dim Validation As Object = "", CountRow As Object = 0
        Dim K As Short
        Dim VatTaxAmt As Double, CgstPer As Double, CgstAmt As Double = 0, IgstPer As Double, IgstAmt As Double = 0
        Dim ptrSearch As DataRow(), PartyGroupId As Integer
        Dim CessAmt As Double, DisamtAfteraddingcess As Double, NetDp As Double
        Dim ProductDisc As Double, ProdDp As Double, OfiD As Short = 0, ProdQty As Double
        Dim SubBatchNoOfMainBatch As String = SubBatchNo
        ' OfferDp is forced to 0 for Company 'M' rows, so those rows take the product master DP
        ' further down. OType exposes the Company value.
        Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " _
               & Trim("ChildProductRegistration") & " as a," _
                & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' " & _
              "And SubProdId='" & SubProdId & "' and a.ParentProdId='" & PProdId & "' AND d.UID='" & Offer_UID_ & "'"
        If Ds.Tables.Contains("ChildProductRegistration") = True Then Ds.Tables("ChildProductRegistration").Clear()
        MyWs.RetrData(Ds, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
        ' With no matching active registration, the caller discards the row.
        If Ds.Tables("ChildProductRegistration").Rows.Count = 0 Then
            Return False
        End If

        ' The second query narrows the registrations to the same sub batch number. Its row count
        ' decides which row of the first query is used.
        Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y'" & _
               " And SubProdId='" & SubProdId & "' and ParentProdId='" & PProdId & "' And SubBatchNo='" & Trim(SubBatchNoOfMainBatch) & "' AND UID='" & Offer_UID_ & "'"
        If Ds.Tables.Contains("CountChildProducts") = True Then Ds.Tables("CountChildProducts").Clear()
        MyWs.RetrData(Ds, "CountChildProducts", Sql, DsnName, UserName, Passw)

        If Ds.Tables("CountChildProducts").Rows.Count > 0 Then
            CountRow = Ds.Tables("CountChildProducts").Rows.Count
            ' When several registrations match this sub-product and batch, the index becomes the
            ' number of grid rows already holding this product, batch and offer UID. Repeated
            ' entries therefore take successive registration rows.
            If Val(CountRow) > 1 Then
                CountRow = 0
                For K = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(K, ClmNo_ProdId).Text) = Trim(SubProdId) And Trim(GridData.Cell(K, ClmNo_BatchNo).Text) = Trim(SubBatchNoOfMainBatch) And Val(GridData.Cell(K, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        CountRow = CountRow + 1
                    End If
                Next

            Else
                ' Exactly one matching registration gives index 0. When none match the batch,
                ' CountRow stays 0.
                CountRow = CountRow - 1
            End If
        End If
        ' The index wraps around the first query's row count. For example, 3 matching grid rows
        ' over 2 registrations selects row 1.
        If CountRow >= Ds.Tables("ChildProductRegistration").Rows.Count Then
            CountRow = CountRow Mod Ds.Tables("ChildProductRegistration").Rows.Count
        End If

        Validation = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("MngStock")
        SaleStatus = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("IsSallable")
        ' MngStock "I" together with IsSallable "N" blocks the sub-product.
        If Trim(UCase(Validation)) = "I" And Trim(UCase(SaleStatus)) = "N" Then
            MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Not For Sale!!!")
            Return False
        Else
            OfiD = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("ProductOfferId")
            OfTax = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("TaxApplied")
            OfBv = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("BvApplied")
            OfIsCardIssue = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("isCardIssue")
            OfDisc = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("IsDiscount")
            OfferDp = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("OfferDp")
            OfType = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("OType")
            ProdType = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("ProdType")
            ' A non-saleable product of type "N" on a "B" stock registration is recorded as type
            ' "K".
            If Trim(UCase(Validation)) = "B" And Trim(UCase(SaleStatus)) = "N" And Trim(UCase(ProdType)) = "N" Then
                ProdType = "K"
            End If
            '*** FOR FREE PRODUCTS OF PERCENTAGE BILLING
            Disc_Per = Ds.Tables("ChildProductRegistration").Rows(CountRow).Item("DiscPer")
            ' ProductOfferId picks the price query. Value 2 takes CV from the product's Bv; value
            ' 1 takes it from the barcode's Val1 and also requires a matching category. Both look
            ' up the batch already written in column ClmNo_BatchNo of row Rw.
            If OfiD = 2 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & _
                   SubProdId & "' and b.BatchNo='" & GridData.Cell(Rw, ClmNo_BatchNo).Text & "' and b.ActiveStatus='Y' "
            ElseIf OfiD = 1 Then
                Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a," & _
                    "M_BarcodeMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                       " and a.ProdId='" & SubProdId & "' and b.BatchNo='" & GridData.Cell(Rw, ClmNo_BatchNo).Text & "'" & _
                       " And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
            End If
            MyWs.RetrData(Ds, "M_ProductMaster", Sql, DsnName, UserName, Passw)
            ' No active batch row exists for this product and batch.
            If Ds.Tables("M_ProductMaster").Rows.Count = 0 Then
                MsgBox("Please Create Batch First.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Invalid")
                Return False
            Else
                Dim FreeDp As Double
                ' The function result is set here, and the later paths fall through with it.
                GetSubProductDetail = True

                If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
                    SubProdMrp = Ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
                    SubProdCv = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    SubProdDisc = Ds.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")
                    ' Company 'M' rows arrive with OfferDp 0 from the first query, so they take
                    ' the product master DP. Every other row uses the offer's own DP.
                    If OfferDp = 0 And OfType = "M" Then
                        ProdDp = Ds.Tables("M_ProductMaster").Rows(0).Item("DP")
                    Else
                        ProdDp = OfferDp
                    End If
                    ' CV is kept only when the registration has BvApplied "Y"; otherwise it is
                    ' zero.
                    If OfBv = "Y" Then
                        SubProdCv = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    Else
                        SubProdCv = 0
                    End If
                    If OfIsCardIssue = "Y" Then
                        SubProdCard = Ds.Tables("M_ProductMaster").Rows(0).Item("Cv")
                    Else
                        SubProdCard = 0
                    End If
                    ' The tax percentages are read from the row only after LoadMemTax has run for
                    ' it with the TaxApplied flag.
                    LoadMemTax(Rw, OfTax)

                    VatPer = Val(GridData.Cell(Rw, 28).Text)
                    CgstPer = Val(GridData.Cell(Rw, Me.ClmNo_CGST).Text)
                    IgstPer = Val(GridData.Cell(Rw, Me.ClmNo_IGST).Text)

                    ' Column 21 holds the registration's DiscPer whatever discount is applied
                    ' below.
                    GridData.Cell(Rw, 21).Text = Disc_Per
                    GridData.Cell(Rw, Me.ClmNo_ProdTye).Text = Trim(UCase(ProdType))

                    '*** IF OFFER TYPE IS 1 THEN WILL BE SUBTRACT PROFIT MARGIN FROM DP.
                    If OfiD = 1 Then
                        ' Column 4 gets the DP before any deduction. The price calculation below
                        ' reads it back into AvlQty.
                        GridData.Cell(Rw, 4).Text = ProdDp
                        GetOfferQty(Rw)
                        ' The quantity set by GetOfferQty is checked against stock for the sub
                        ' batch. On failure the quantity is zeroed and IsChildStockAvailable is
                        ' cleared, which makes Load_OfferSubProd stop after this row.
                        If Check_CurrentStock(Val(GridData.Cell(Rw, ClmNo_Qty).Text), SubProdId, SubBatchNo, "", "") = False Then
                            GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                            IsChildStockAvailable = False
                        End If

                        Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                        MyWs.RetrData(Ds, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
                        Dim McqPer1 As Double = 0
                        If Ds.Tables("M_PartyDiscount").Rows.Count > 0 Then
                            McqPer1 = Ds.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                        End If

                        If SubProdDisc = "Y" Then
                            McqAmt = ProdDp * McqPer1 / 100
                            ProdDp = ProdDp - (McqAmt)
                            Dim Extra_Disc1 As Double = GetExtraDiscount(SubProdId)
                            If Extra_Disc1 > 0 Then
                                ProdDp = ProdDp - (Extra_Disc1)
                                ProdDp = ProdDp / (100 + (Val(VatPer) + Val(CgstPer) + Val(IgstPer))) * 100
                            Else
                                ProdDp = ProdDp
                            End If

                        End If

                        CessAmt = 0 : DisamtAfteraddingcess = 0 : FreeDp = 0 : McqDisc = 0 : ProductDisc = 0 : NetDp = 0
                        ProdQty = Val(GridData.Cell(Rw, Me.ClmNo_Qty).Text)
                        AvlQty = Val(GridData.Cell(Rw, 4).Text)
                        VatPer = Val(GridData.Cell(Rw, 28).Text)
                        Disc = Disc_Per
                        PartyGroupId = 0
                        ' The party group comes from the ledger held in Mstr_DS. An unknown
                        ' OfferPartyCode leaves the group at 0.
                        ptrSearch = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & OfferPartyCode & "'")
                        If ptrSearch.Length > 0 Then
                            PartyGroupId = ptrSearch(0).Item("GroupID")
                        End If

                        ' The registration discount applies only when OfferFlagForm is 1 and the
                        ' party's group is 3. Every other case prices without a discount.
                        If OfferFlagForm = 1 And PartyGroupId = 3 Then
                        Else
                            Disc = 0
                        End If
                        ' Part 1 - Calculate DP without tax
                        FreeDp = Val(AvlQty) * 100 / (100 + Val(VatPer))
                        ' Each step is rounded to two decimals by Format before the next step uses
                        ' it, and only VatPer is taken out of the DP. Example: column 4 of 118
                        ' with VatPer 18 gives 100.00. A 10% discount gives 10.00 per unit and
                        ' NetDp 90.00. Quantity 2 gives a taxable 180 and tax 32.40; with zero
                        ' CGST and IGST the row total is 212.40 and the row discount 20.
                        FreeDp = Format(FreeDp, ".00")
                        ' Part 2 - Calculate Discount per unit
                        McqDisc = FreeDp * Val(Disc) / 100
                        McqDisc = Format(McqDisc, ".00")
                        ' Part 3 - Calculate discounted DP per unit
                        NetDp = FreeDp - Val(McqDisc)
                        NetDp = Format(NetDp, ".00")

                        ' Part 4 - Calculate taxable value per row
                        VatTaxAmt = NetDp * ProdQty
                        ' Part 5 - Calculate tax per row
                        CessAmt = Format(NetDp * ProdQty * VatPer / 100, ".00")
                        ' CGST and IGST use the same taxable base, NetDp times quantity, as the
                        ' VatPer tax.
                        CgstAmt = Format(NetDp * ProdQty * Val(CgstPer) / 100, ".00")
                        IgstAmt = Format(NetDp * ProdQty * Val(IgstPer) / 100, ".00")
                        ' Part 6 - Calculate total discount per row
                        ProductDisc = McqDisc * ProdQty
                        ' The net unit price replaces ProdDp and is what column 5 shows.
                        ProdDp = NetDp
                        DisamtAfteraddingcess = Val(VatTaxAmt) + Val(CessAmt) + Val(CgstAmt) + Val(IgstAmt)

                        ' Column 22 gets the row's total discount, which is the per-unit discount
                        ' times the quantity.
                        GridData.Cell(Rw, 22).Text = ProductDisc
                    Else
                        ' For any ProductOfferId other than 1, the quantity is zero. The tax and
                        ' amount variables keep their default of zero, so the amount columns below
                        ' are written as zero.
                        GridData.Cell(Rw, ClmNo_Qty).Text = "0"
                        GridData.Focus()
                        GridData.Cell(Rw, 0).SetFocus()
                    End If
                End If
                ' This tail is shared by both offer types. It writes the price, CV, taxable value,
                ' taxes and total, then tags the row with the offer UID.
                GridData.Cell(Rw, 5).Text = Format(ProdDp, ".00")
                DisamtAfteraddingcess = Val(VatTaxAmt) + Val(CessAmt) + Val(CgstAmt) + Val(IgstAmt)

                GridData.Cell(Rw, 9).Text = SubProdCv
                ' Column 15 is CV times the row quantity; for example, CV 5 with quantity 2 gives
                ' 10.
                GridData.Cell(Rw, 15).Text = SubProdCv * Val((GridData.Cell(Rw, Me.ClmNo_Qty).Text))

                ' Columns 25 and 26 both hold the taxable value, but only column 25 is formatted
                ' to two decimals.
                GridData.Cell(Rw, 25).Text = Format(VatTaxAmt, ".00")
                GridData.Cell(Rw, 26).Text = VatTaxAmt

                GridData.Cell(Rw, 29).Text = Format(CessAmt, ".00")
                GridData.Cell(Rw, Me.ClmNo_CGSTAmt).Text = Format(CgstAmt, ".00")
                GridData.Cell(Rw, Me.ClmNo_IGSTAmt).Text = Format(IgstAmt, ".00")

                GridData.Cell(Rw, 30).Text = Format(DisamtAfteraddingcess, ".00")
                GridData.Cell(Rw, ClmNo_OfferUID).Text = Me.Offer_UID_
                ' Every sub-product row gets "C" in column 32 and "N" as its kit flag.
                GridData.Cell(Rw, 32).Text = "C"
                GridData.Cell(Rw, Me.ClmNo_IsKit).Text = Trim(UCase("N"))
                GridData.Cell(Rw, Me.ClmNo_ProdTye).Text = ProdType
                GridData.Focus()
                GridData.Cell(Rw + 1, 0).SetFocus()
            End If
        End If
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Sets the quantity in grid row Rw for an offer sub-product from the offer's parent and sub
    ''' quantities. The registration row is chosen as in GetSubProductDetail: from the count of grid
    ''' rows already holding this product, batch and offer UID.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)
        Dim Qty1 As Double
        Dim Ds As New DataTable
        Dim SmallDs As New DataSet
        Dim CountRow As Short = 0
        Dim Sql As String
        Dim SubBatchNo As String = Trim(GridData.Cell(Rw, ClmNo_BatchNo).Text)
        Dim subprodid As String = Trim(GridData.Cell(Rw, ClmNo_ProdId).Text)
        Dim Parentqty, tqty, FinalSubProdQty As Double
        Dim J As Short
        ' ParentProdQty comes from the offer master, while SubProdQty and TotalQty come from the
        ' registration.
        Sql = "Select d.ParentProdQty,SubProdQty,TotalQty From " _
            & Trim("ChildProductRegistration") & " as a," _
             & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & PProdId & "' " & _
           "and SubprodId='" & Trim(subprodid) & "' AND d.UID='" & Offer_UID_ & "'"
        Try
            If SmallDs.Tables.Contains("Qty") = True Then SmallDs.Tables("Qty").Clear()
            MyWs.RetrData(SmallDs, "Qty", Sql, DsnName, UserName, Passw)
            ' With no rows, the index becomes -1 below and the Mod by a zero row count raises an
            ' exception. The Catch reports it and the quantity cell stays unchanged.
            CountRow = SmallDs.Tables("Qty").Rows.Count

            If Val(CountRow) > 1 Then
                CountRow = 0
                For J = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(subprodid) And Trim(GridData.Cell(J, ClmNo_BatchNo).Text) = Trim(SubBatchNo) And Val(GridData.Cell(J, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        CountRow = CountRow + 1
                    End If
                Next
            Else
                CountRow = CountRow - 1
            End If
            If CountRow >= SmallDs.Tables("Qty").Rows.Count Then
                CountRow = CountRow Mod SmallDs.Tables("Qty").Rows.Count
            End If

            Parentqty = SmallDs.Tables("Qty").Rows(CountRow).Item("ParentProdQty")
            FinalSubProdQty = SmallDs.Tables("Qty").Rows(CountRow).Item("SubProdQty")
            tqty = SmallDs.Tables("Qty").Rows(CountRow).Item("TotalQty")


            ' For a multi-offer product, the sub quantity is multiplied by MultiOffrFreeQtyTm when
            ' Call_MultiOffrFreeQtyTm is set; otherwise it is given once.
            If Is_MultiOfferProd = True Then
                If Call_MultiOffrFreeQtyTm = True Then
                    Qty1 = MultiOffrFreeQtyTm * FinalSubProdQty
                    tqty = MultiOffrFreeQtyTm * tqty
                Else
                    Qty1 = 1 * FinalSubProdQty
                    tqty = 1 * tqty
                End If
            Else
                Dim Qty2 As Double
                ' Otherwise only whole parent sets in the bill count. For example, BillQty 7 with
                ' ParentProdQty 3 gives 2 sets, and SubProdQty 1 then gives quantity 2.
                Qty2 = (BillQty / Parentqty)
                Qty2 = Math.Floor(Qty2)
                Qty1 = Qty2 * FinalSubProdQty
                tqty = Qty2 * tqty
            End If
            ' GetSubProductDetail checks this cell against stock and multiplies it into the row's
            ' amounts.
            GridData.Cell(Rw, ClmNo_Qty).Text = Qty1
        Catch ex As Exception
            ' Errors are shown with " getoffrqty" appended to the message.
            MsgBox(ex.Message + " getoffrqty")
        End Try

    End Sub

End Class
