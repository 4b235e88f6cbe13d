' Adds the child products that an active offer links to the parent product PProdId as locked red
' rows of the DtInward grid, and prices each one. Load_OfferSubProd reads the offer's child rows
' and, for each, fills the grid's last row with name, batch, id and MRP before calling
' GetSubProductDetail. GetSubProductDetail picks the matching offer registration, checks
' sellability and batch, and writes rate, tax and amount columns. It calls GetOfferQty first to
' set the row quantity, because the amounts are multiplied by it. All three share form state such
' as PProdId, Offer_UID_, Sql and the column index fields, and each query goes through
' MyWs.RetrData.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Drawing.Printing

Imports POS_VelraTec.ModuleFun

Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form


#Region "Declaration"

  'COLUMNS FOR DTINWARD GRID

#End Region

  ''' <summary>
  ''' Doubles each single quote so the value can sit inside a quoted SQL string literal; for example
  ''' a'b becomes a''b.
  ''' </summary>
  Private Function SqlQuote(ByVal Value As String) As String
    Return Replace(Value, "'", "''")
  End Function

  Private Sub Load_OfferSubProd()
    Dim Ds19 As New DataSet
    Dim RwIndx As Integer
    RwIndx = 0
    ' The offer UID and ParentProdID filters narrow the child rows to this offer and parent, and
    ' DISTINCT drops repeated joined rows.
    Sql = "Select DISTINCT a.SubProdId,a.SubBatchNo,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp FROM ChildProductRegistration as a,M_ProductMaster as b WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & SqlQuote(PProdId) & "'"
    MyWs.RetrData(Ds19, "OfferDetail", Sql, DsnName, UserName, Passw)
    For ctr1 As Integer = 0 To Ds19.Tables("OfferDetail").Rows.Count - 1
      ' The grid's last row is the entry row for each child; every pass either keeps it and
      ' appends a new row or replaces it, so the next child lands in a fresh last row.
      Dim actvrow As Integer = DtInward.Rows - 1
      For ctr As Integer = 0 To DtInward.Cols - 1
        DtInward.Cell(actvrow, ctr).ForeColor = Color.White
        DtInward.Cell(actvrow, ctr).BackColor = Color.Red
        DtInward.Cell(actvrow, ctr).Locked = True
      Next
      ' Column 1 also holds the batch number, and it is read back below as the batch passed to
      ' GetSubProductDetail.
      DtInward.Cell(actvrow, 1).Text = Ds19.Tables("OfferDetail").Rows(ctr1).Item("SubBatchNo")
      DtInward.Cell(actvrow, ClmNoProdNm_).Text = Ds19.Tables("OfferDetail").Rows(ctr1).Item("ProductName")
      DtInward.Cell(actvrow, ClmNoBatchNo_).Text = Ds19.Tables("OfferDetail").Rows(ctr1).Item("SubBatchNo")
      DtInward.Cell(actvrow, ClmNoProdId_).Text = Ds19.Tables("OfferDetail").Rows(ctr1).Item("SubProdID")
      DtInward.Cell(actvrow, ClmNoMRP_).Text = Ds19.Tables("OfferDetail").Rows(ctr1).Item("MRP")

      ' Product id and batch must already be in the row, because GetSubProductDetail and
      ' GetOfferQty read them from the grid and count earlier rows with the same pair.
      If Not GetSubProductDetail(actvrow, Trim(DtInward.Cell(actvrow, ClmNoProdId_).Text), Trim(DtInward.Cell(actvrow, 1).Text)) Then
        ' The partly filled row is replaced by a fresh empty entry row.
        DtInward.Rows = actvrow
        DtInward.Rows += 1
        Continue For
      End If

      ' On success the filled row stays and an empty row is appended for the next child.
      DtInward.Rows += 1

    Next
  End Sub


  ''' <summary>
  ''' Returns True only when an active offer registration exists, the product is sellable and a
  ''' batch row is found; Exit Function on no registration returns the default False. On success it
  ''' writes the rate, tax and amount columns of row ActvRw_ and moves focus to the next row.
  ''' </summary>
  Private Function GetSubProductDetail(ByVal ActvRw_ As Integer, ByVal SubProdId As String, ByVal SubBatchNo As String) As Boolean

    Dim TmpQty As Double
    Dim Ds6 As New DataSet

    Dim IsCardIssue As String
    Dim DiscPer As Double
    Dim IsDisc As String
    Dim TaxOn As String
    Dim BvApplied As String
    Dim ProdType As String = ""
    Dim OfferDP As Double
    Dim OType As String
    Dim PerVal As Double
    Dim SchAmt As Double
    Dim IsSallable As String = ""
    Dim MngStock As Object = ""
    Dim CountRw As Integer
    Dim ProdOfferId As Short
    Dim BatchNo As String = SubBatchNo
    Dim DhValue As Double = 0.0
    Dim Bv As Double
    Dim IsDiscount As String
    Dim LoyaltyCardBv As Double
    Dim GstPercent As Double
    Dim CgstPercent As Double

    ' OfferDp is 0 when Company is M, so the product master DP is used later; otherwise the
    ' registration's own DP is the price.
    Sql = "Select a.*,d.MngStock,Case When Company='M' then 0 else DP end as OfferDp,Company as OType From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And SubProdId='" & SqlQuote(SubProdId) & "' and a.ParentProdId='" & SqlQuote(PProdId) & "' AND d.UID='" & Offer_UID_ & "'"
    If Ds6.Tables.Contains("ChildProductRegistration") = True Then
      Ds6.Tables("ChildProductRegistration").Clear()
    End If

    MyWs.RetrData(Ds6, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
    If Ds6.Tables("ChildProductRegistration").Rows.Count = 0 Then
      Exit Function
    End If

    'CHECK FOR MULTIPLE ENTRY
    Sql = "Select * From " & Trim("ChildProductRegistration") & " Where ActiveStatus='Y' And SubProdId='" & SqlQuote(SubProdId) & "' and ParentProdId='" & SqlQuote(PProdId) & "' And SubBatchNo='" & SqlQuote(Trim(SubBatchNo)) & "' AND UID='" & Offer_UID_ & "'"
    If Ds6.Tables.Contains("CountChildProducts") = True Then
      Ds6.Tables("CountChildProducts").Clear()
    End If
    MyWs.RetrData(Ds6, "CountChildProducts", Sql, DsnName, UserName, Passw)
    ' When one sub product and batch appear more than once in the offer, CountRw becomes the
    ' number of earlier grid rows with the same product, batch and offer, so each repeat uses the
    ' next registration row. The active row's offer column is written only at the end, so it is
    ' not counted. Example: the second occurrence finds one earlier row and uses registration row
    ' 1. A single match gives 0, and no match leaves 0.
    If Ds6.Tables("CountChildProducts").Rows.Count > 0 Then
      CountRw = Ds6.Tables("CountChildProducts").Rows.Count
      If Val(CountRw) > 1 Then
        CountRw = 0
        For ShortCtr As Short = 1 To DtInward.Rows - 1
          If Trim(DtInward.Cell(ShortCtr, ClmNoProdId_).Text) = Trim(SubProdId) And Trim(DtInward.Cell(ShortCtr, ClmNoBatchNo_).Text) = Trim(SubBatchNo) And Val(DtInward.Cell(ShortCtr, ClmNoOffer_).Text) = Offer_UID_ Then
            CountRw = CountRw + 1
          End If
        Next
      Else
        CountRw = CountRw - 1
      End If
    End If

    ' Wraps the index to stay inside the registration rows; a third occurrence with two rows gives
    ' 2 Mod 2 = 0.
    If CountRw >= Ds6.Tables("ChildProductRegistration").Rows.Count Then
      CountRw = CountRw Mod Ds6.Tables("ChildProductRegistration").Rows.Count
    End If
    MngStock = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("MngStock")
    IsSallable = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("IsSallable")

    If Trim(UCase(MngStock)) = "I" And Trim(UCase(IsSallable)) = "N" Then
      MsgBox("Product Status Found: Not Sallable.", MsgBoxStyle.Exclamation, "Not For Sale!!!")
      Return False
    End If

    'UPTO WORK 14.09.2009
    ProdOfferId = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("ProductOfferId")
    TaxOn = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("TaxApplied")
    BvApplied = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("BvApplied")
    IsCardIssue = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("isCardIssue")
    IsDisc = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("IsDiscount")
    OfferDP = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("OfferDp")
    OType = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("OType")
    ProdType = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("ProdType")
    ' A B-managed, non-sellable product of type N is treated as type K in the grid.
    If Trim(UCase(MngStock)) = "B" And Trim(UCase(IsSallable)) = "N" And Trim(UCase(ProdType)) = "N" Then
      ProdType = "K"
    End If

    DiscPer = Ds6.Tables("ChildProductRegistration").Rows(CountRw).Item("DiscPer")

    ' ProductOfferId 2 matches the batch shown in the grid row, while 1 uses the batch passed in
    ' and also needs the product's category. The CV value comes from the product BV for 2 and from
    ' the barcode's Val1 for 1.
    If ProdOfferId = 2 Then
      Sql = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv as CV,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b where a.ProdId=b.ProdId and a.ProdId='" & SqlQuote(SubProdId) & "' and b.BatchNo='" & SqlQuote(DtInward.Cell(ActvRw_, ClmNoBatchNo_).Text) & "' and b.ActiveStatus='Y' "
    ElseIf ProdOfferId = 1 Then
      Sql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,b.Val1 as Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BarcodeMaster as b,M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & SqlQuote(SubProdId) & "' and b.BatchNo='" & SqlQuote(SubBatchNo) & "' And a.ActiveStatus=b.ActiveStatus and b.ActiveStatus='Y' and a.CatId=c.CatId "
    End If

    MyWs.RetrData(Ds6, "M_ProductMaster", Sql, DsnName, UserName, Passw)
    If Ds6.Tables("M_ProductMaster").Rows.Count = 0 Then
      MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Invalid")
      Return False
    Else
      GetSubProductDetail = True
    End If

    Dim NetAmount As Double
    Dim DpVal As Double
    Dim MrpVal As Double
    Dim DiscAmt As Double
    Dim GstAmt As Double
    Dim CgstAmt As Double
    Dim TaxableAmt As Double
    Dim IsFree As Double

    If Ds6.Tables("M_ProductMaster").Rows.Count > 0 Then
      MrpVal = Ds6.Tables("M_ProductMaster").Rows(0).Item("MRP")
      Bv = Ds6.Tables("M_ProductMaster").Rows(0).Item("Cv")
      IsDiscount = Ds6.Tables("M_ProductMaster").Rows(0).Item("IsDiscount")

      ' Company M registrations take the product master DP; all others use the offer DP.
      If OfferDP = 0 And OType = "M" Then
        DpVal = Ds6.Tables("M_ProductMaster").Rows(0).Item("DP")
      Else
        DpVal = OfferDP
      End If

      'FOR BV INCLUDE OR EXCLUDE REWORK ON 06.09.2009
      If BvApplied = "Y" Then
        Bv = Ds6.Tables("M_ProductMaster").Rows(0).Item("Cv")
      Else
        Bv = 0
      End If
      If IsCardIssue = "Y" Then
        LoyaltyCardBv = Ds6.Tables("M_ProductMaster").Rows(0).Item("Cv")
      Else
        LoyaltyCardBv = 0
      End If

      ' With tax applied, LoadTax fills the tax columns for the row; otherwise columns 9 and 11
      ' are zeroed. Column 9 is then read as the GST percent.
      If TaxOn = "Y" Then
        LoadTax(ActvRw_)
      Else
        DtInward.Cell(ActvRw_, 9).Text = 0
        DtInward.Cell(ActvRw_, 11).Text = 0
      End If
      GstPercent = Val(DtInward.Cell(ActvRw_, 9).Text)

      DtInward.Cell(ActvRw_, ClmNoProdType_).Text = Trim(UCase(ProdType))
      ' Only offer type 1 is priced here. Type 2 keeps DpVal as the rate, leaves the net and GST
      ' amounts at zero and returns focus to the row's first cell.
      If ProdOfferId = 1 Then
        'TO SET DP VALUE
        DhValue = DpVal

        'TO SET TMPDHVALUE WHICH IS USED IN EXTRA DISCOUNT CALC  REWORK 06.02.2010
        GetOfferQty(ActvRw_)

        'TO ADJUST PARTY DISCOUNT 
        Sql = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
        MyWs.RetrData(Ds6, "M_PartyDiscount", Sql, DsnName, UserName, Passw)
        PerVal = 0
        ' No matching party group leaves the commission at 0 percent.
        If Ds6.Tables("M_PartyDiscount").Rows.Count > 0 Then
          PerVal = Ds6.Tables("M_PartyDiscount").Rows(0).Item("Commission")
        End If
        'IF DISCOUNT YES ONLY IN CASE OF PRODUCT IS DISCOUNTED
        If IsDiscount = "Y" Then
          'TO ADJUST PARTY DISCOUNT AMT
          DiscAmt = DpVal * PerVal / 100
          DpVal -= DiscAmt

          GetExtraDiscount(SubProdId)
          If ExtraDiscount > 0 Then
            'TO ADJUST EXTRA DISCOUNT
            DpVal -= ExtraDiscount
            DpVal = (DpVal / (100 + GstPercent)) * 100
          Else
            DpVal = DpVal
          End If
        End If

        GstAmt = 0
        SchAmt = 0
        TmpQty = 0
        DiscAmt = 0
        CgstAmt = 0
        TaxableAmt = 0
        ' The quantity just written by GetOfferQty drives the totals.
        IsFree = Val(DtInward.Cell(ActvRw_, ClmNoQty_).Text)
        GstPercent = Val(DtInward.Cell(ActvRw_, 9).Text)
        CgstPercent = DiscPer

        Dim foundrowsparty() As DataRow
        Dim rowsCount As Integer = 0
        ' The party's GroupID from the ledger master stays 0 when the party code is not found.
        foundrowsparty = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & SqlQuote(OfferPartyCode) & "'")
        If foundrowsparty.Length > 0 Then rowsCount = foundrowsparty(0).Item("GroupID")


        ' The offer's DiscPer is applied only when OfferFlagForm is 1 and the party's group is 3;
        ' every other case prices without it.
        If OfferFlagForm = 1 And rowsCount = 3 Then
        Else
          CgstPercent = 0
        End If

        ' Worked example: DhValue 118 and GST 18 give a pre-tax price of 100.00. With DiscPer 10
        ' the discount is 10.00 and the taxable unit price 90.00. For quantity 2 the net is
        ' 180.00, the GST 32.40 and the total 212.40. Each step is rounded to two decimals through
        ' Format.
        TmpQty = Val(DhValue) * 100 / (100 + Val(GstPercent))
        TmpQty = Format(TmpQty, ".00")
        DiscAmt = (TmpQty * Val(CgstPercent)) / 100
        DiscAmt = Format(DiscAmt, ".00")
        TaxableAmt = TmpQty - Val(DiscAmt)
        TaxableAmt = Format(TaxableAmt, ".00")

        NetAmount = TaxableAmt * IsFree

        GstAmt = Format((TaxableAmt * IsFree * GstPercent) / 100, ".00")
        CgstAmt = DiscAmt * IsFree

        ' The rate shown is the taxable unit price after the offer discount, replacing the DpVal
        ' computed above.
        DpVal = TaxableAmt
        SchAmt = NetAmount + GstAmt
      Else
        DtInward.Focus()
        DtInward.Cell(ActvRw_, 0).SetFocus()
      End If
    End If

    ' Columns 8, 13 and 14 and the BV and RP columns are written as 0; column 10 holds the net, 11
    ' the GST and 12 the total.
    DtInward.Cell(ActvRw_, ClmNoRate_).Text = Format(DpVal, ".00")
    DtInward.Cell(ActvRw_, 8).Text = "0"

    SchAmt = NetAmount + GstAmt
    DtInward.Cell(ActvRw_, ClmNoBV_).Text = "0"
    DtInward.Cell(ActvRw_, ClmNoBVValue_).Text = "0"
    DtInward.Cell(ActvRw_, 10).Text = Format(NetAmount, ".00")
    DtInward.Cell(ActvRw_, 11).Text = Format(GstAmt, ".00")
    DtInward.Cell(ActvRw_, 12).Text = Format(SchAmt, ".00")
    DtInward.Cell(ActvRw_, 13).Text = "0"
    DtInward.Cell(ActvRw_, 14).Text = "0"


    DtInward.Cell(ActvRw_, ClmNoRP_).Text = "0"
    DtInward.Cell(ActvRw_, ClmNoRPValue_).Text = "0"
    ' The DP column keeps the undiscounted offer price DhValue, which stays 0 for type 2 offers.
    DtInward.Cell(ActvRw_, ClmNoDP_).Text = DhValue
    DtInward.Cell(ActvRw_, ClmNoROn_).Text = "D"
    ' Writing the offer UID here marks the row, so later duplicate counts include it.
    DtInward.Cell(ActvRw_, ClmNoOffer_).Text = Offer_UID_
    DtInward.Cell(ActvRw_, ClmNoIsKit_).Text = Trim(UCase("N"))
    DtInward.Cell(ActvRw_, ClmNoProdType_).Text = ProdType

    DtInward.Focus()
    ' Focus moves to the row that Load_OfferSubProd appends after a successful call.
    DtInward.Cell(ActvRw_ + 1, 0).SetFocus()
  End Function


  ''' <summary>
  ''' Sets the quantity cell of row ActvRw_ from the offer's quantity ratio, picking the
  ''' registration row by occurrence. Any failure, such as no matching row, is shown in a message
  ''' box and leaves the quantity unchanged.
  ''' </summary>
  Private Sub GetOfferQty(ByVal ActvRw_ As Integer)

    Dim BuyQty As Double
    Dim dt As New DataTable
    Dim Ds7 As New DataSet
    Dim Sql As String
    Dim PrntRowCnt As Short = 0

    Dim BatchNo As String = Trim(DtInward.Cell(ActvRw_, ClmNoBatchNo_).Text)
    Dim SubProdId As String = Trim(DtInward.Cell(ActvRw_, ClmNoProdId_).Text)


    Sql = "Select d.ParentProdQty,SubProdQty,TotalQty From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & SqlQuote(PProdId) & "' and SubprodId='" & SqlQuote(Trim(SubProdId)) & "' AND d.UID='" & Offer_UID_ & "'"

    Dim dQty As Double
    Dim SubProdQty As Double
    Dim SubTotalQty As Double
    Dim ParentQty As Double

    Try
      If Ds7.Tables.Contains("Qty") = True Then Ds7.Tables("Qty").Clear()
      MyWs.RetrData(Ds7, "Qty", Sql, DsnName, UserName, Passw)

      PrntRowCnt = Ds7.Tables("Qty").Rows.Count
      ' With several registrations for this sub product, the number of earlier grid rows with the
      ' same product, batch and offer selects the row; one registration gives index 0.
      If Val(PrntRowCnt) > 1 Then
        PrntRowCnt = 0
        For ShortCtr As Short = 1 To DtInward.Rows - 1
          If Trim(DtInward.Cell(ShortCtr, ClmNoProdId_).Text) = Trim(SubProdId) And Trim(DtInward.Cell(ShortCtr, ClmNoBatchNo_).Text) = Trim(BatchNo) And Val(DtInward.Cell(ShortCtr, ClmNoOffer_).Text) = Offer_UID_ Then
            PrntRowCnt += 1
          End If
        Next
      Else
        ' No registration gives -1, which fails at the row lookup and is caught below.
        PrntRowCnt -= 1
      End If

      If PrntRowCnt >= Ds7.Tables("Qty").Rows.Count Then
        PrntRowCnt = PrntRowCnt Mod Ds7.Tables("Qty").Rows.Count
      End If

      ParentQty = Ds7.Tables("Qty").Rows(PrntRowCnt).Item("ParentProdQty")
      SubProdQty = Ds7.Tables("Qty").Rows(PrntRowCnt).Item("SubProdQty")
      SubTotalQty = Ds7.Tables("Qty").Rows(PrntRowCnt).Item("TotalQty")

      ' For multi-offer products the quantity is SubProdQty times MultiOffrFreeQtyTm when
      ' Call_MultiOffrFreeQtyTm is set, otherwise SubProdQty once.
      If Is_MultiOfferProd = True Then
        If Call_MultiOffrFreeQtyTm = True Then
          dQty = MultiOffrFreeQtyTm * SubProdQty
          SubTotalQty = MultiOffrFreeQtyTm * SubTotalQty
        Else
          dQty = 1 * SubProdQty
          SubTotalQty = 1 * SubTotalQty
        End If
      Else
        ' Each full set of ParentQty billed items earns SubProdQty; BillQty 7 with ParentQty 3
        ' floors to 2 sets, so SubProdQty 1 gives 2.
        BuyQty = BillQty / ParentQty
        BuyQty = System.Math.Floor(BuyQty)

        dQty = BuyQty * SubProdQty
        SubTotalQty = BuyQty * SubTotalQty
      End If

      DtInward.Cell(ActvRw_, ClmNoQty_).Text = dQty
    Catch ex As Exception
      MsgBox(ex.Message & " getoffrqty")
    End Try

  End Sub

End Class
