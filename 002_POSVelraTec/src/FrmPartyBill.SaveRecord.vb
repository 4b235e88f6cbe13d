Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar
Imports POS_VelraTec.ModuleFun

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Saves the bill on screen as one SQL batch and then runs the follow-up steps. It reads header
    ''' values from the form's text boxes, combos and payment controls, and builds bill-number
    ''' subqueries that the server evaluates. It then walks GridData and adds one SELECT per product
    ''' line, repeating every header value on each line, joined with UNION ALL under a single INSERT
    ''' into Sv_TblNm. The INSERT is placed after the text from Gen_PayMode_Query and sent through
    ''' Add_SqlTransaction and MyWs.FireQuery. Only when that call succeeds does it fetch the stored
    ''' bill number, optionally send an SMS and print, and reset the form; it also writes the shared
    ''' Sql field and the TaxType_, IsKit_ and ProdType_ fields.
    ''' </summary>
    Private Sub Save_Record()
        Sql = ""
        Dim TblNm As String = Sv_TblNm
        Dim BvTransfer_ As String = "N"
        Dim BillQuery As String = ""
        Dim CSoldBy As String = ""
        Dim CSoldByNm As String = ""
        Dim GroupPrefix As String = ""
        Dim CCardType_ As String = ""
        Dim Blank_ As String = ""
        Dim RmkNo_ As String = ""
        Dim STaxAmt As String = ""
        Dim DelvAddress As String = ""
        Dim CCardNo As String = ""
        Dim CCardNm As String = ""
        Dim IsCredit_ As String = ""
        Dim BillTotalVDisc_Value As String = 0
        Dim PayModeStr As String = ""
        Dim PaymentDtl_ As String = ""
        Dim PayPrefix_ As String = ""
        Dim ChqNo_ As String = "0"
        Dim ChqDate_ As String = ""
        Dim ChqAmt_ As String = "0"
        Dim BankId_ As String = "0"
        Dim BankNm_ As String = ""
        Dim BillNo As String = ""
        Dim SBillNo As String = ""
        Dim FormNo As String = ""
        Dim UserBillNo As String = 0
        Dim UserSBillNo As String = ""
        Dim FoodCoupon As String = "0"
        Dim HSNCode_ As String = ""
        Dim UOM_ As String = ""
        Dim Grid_CGST As String = "0"
        Dim Grid_CGSTAmt As String = "0"
        Dim Grid_IGST As String = "0"
        Dim Grid_IGSTAmt As String = "0"
        Dim Bill_Total_CGST_Amt As String = "0"
        Dim Bill_Total_IGST_Amt As String = "0"

        ' The bill type code is stored in the BvTransfer column; after saving, the value "K" also
        ' selects the wording of the SMS.
        BvTransfer_ = Trim(UCase(CmbBillType.SelectedValue))

        ' Cheque details take precedence over DD when both boxes are ticked. With neither ticked,
        ' the number, date and bank are blanked and the amount and bank id are zero, so later
        ' steps fill the date and cheque number with defaults.
        If ChkBxChq.Checked = True Then
            ChqNo_ = Trim(TxtChqNo.Text)
            ChqDate_ = Format(DTPChq.Value, "dd-MMM-yyyy")
            ChqAmt_ = Val(TxtChqAmt.Text)
            ' Single quotes are doubled wherever free text goes inside quoted SQL literals, so a
            ' name such as O'Neil does not end the literal early.
            BankNm_ = Trim(CmbChqBank.Text).Replace("'", "''")
            BankId_ = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked = True Then
            ChqNo_ = Trim(TxtDDNo.Text)
            ChqDate_ = Format(DTPDD.Value, "dd-MMM-yyyy")
            ChqAmt_ = Val(TxtDDAmt.Text)
            BankNm_ = Trim(CmbDDBank.Text).Replace("'", "''")
            BankId_ = Val(CmbDDBank.SelectedValue)
        Else
            ChqNo_ = ""
            ChqDate_ = ""
            ChqAmt_ = Val(0)
            BankNm_ = Trim("")
            BankId_ = Val(0)
        End If

        FormNo = Trim(TxtFormSTN.Text).Replace("'", "''")
        ' Must run before the next three lines, because it fills PayMode_Str, PaymentDetail_Str
        ' and PayMode_Prefix, which are read there.
        Call Generate_PayModeString()
        PayModeStr = Trim(PayMode_Str).Replace("'", "''")
        PaymentDtl_ = Trim(PaymentDetail_Str).Replace("'", "''")
        PayPrefix_ = Trim(PayMode_Prefix).Replace("'", "''")
        ' The commission-received percentage is stored in CommRecvdPer only when a positive
        ' received-commission amount is shown; otherwise that column gets 0.
        If Val(LblCommssnRecvdAmt.Text) > 0 Then FoodCoupon = Val(Commssn_RecvdOnSalePer)

        ' CurDate is SQL text rather than a date value. It goes unquoted into the LRDate column so
        ' the server stamps its own clock, and it also marks a missing cheque date for replacement
        ' when the row is built.
        Dim CurDate As String = "GetDate()"
        If ChqDate_ = "" Then ChqDate_ = CurDate

        Dim IsBillCancelled As String = "N"

        Dim InvoiceType As String = Trim(UCase(CmbInvoiceType.SelectedValue))
        IsCredit_ = "F"
        Dim InTransit_ As String = "N"

        ' Without Clear_PartyDtl, Reset_Form keeps this reference and the party fields, so they
        ' carry into the next bill.
        Dim RefNo_ As String = Trim(TxtRefNo.Text).Replace("'", "''")
        RmkNo_ = Trim(TxtRemarks.Text).Replace("'", "''")

        STaxAmt = Val(Blank_)
        DelvAddress = Trim(TxtDelvPlace.Text).Replace("'", "''")

        CCardNo = Trim(TxtPartyCode.Text).Replace("'", "''")
        CCardNm = Trim(TxtPartyName.Text).Replace("'", "''")
        Dim ReturnToCustAmt As String = ""
        ' Despite its name, this variable holds the delivery place text and fills the DelvPlace
        ' column. The change amount shown to the customer (ChangeAmt_) is what goes into the
        ' ReturnToCustAmt column.
        ReturnToCustAmt = Trim(TxtDelvPlace.Text).Replace("'", "''")
        Dim TrnMainTbl As String = "TrnBillMain"
        Dim BillSeriesCode As String = ""

        ' BillTaxType becomes part of the printed bill number: "BOS" by default and "TI" for
        ' invoice type V. BillSeriesCode limits the Max() search, so each invoice type gets its
        ' own number series.
        Dim BillTaxType As String = "BOS"
        ' Under this one session prefix, V invoices are not filtered by type and continue the
        ' seller's series across all types. Under every other prefix, each invoice type is always
        ' counted separately.
        If Disp_FYPrefix = "17-18/" Then
            If Trim(UCase(InvoiceType)) = "V" Then
                BillTaxType = "TI"
            Else
                BillSeriesCode = " AND InvoiceType='" & Trim(UCase(InvoiceType)) & "'"
            End If
        Else
            If Trim(UCase(InvoiceType)) = "V" Then
                BillTaxType = "TI"
            End If
            BillSeriesCode = " AND InvoiceType='" & Trim(UCase(InvoiceType)) & "'"
        End If

        ' This builds SQL text, not a number. The server computes the next value as the highest
        ' stored SBillNo plus 1 for this seller, financial session and series, or 1 when none
        ' exist, and prefixes it with company, seller, tax type and session. For example, a stored
        ' maximum of 41 gives ".../42".
        SBillNo = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(BillTaxType) & "/" _
            & Trim(Disp_FYPrefix) & "'+ Cast((Select Case When Max(SBillNo) " & _
            "Is Null Then 1 Else Max(SBillNo)+1 End From " & TrnMainTbl & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" _
            & Val(FSessId) & BillSeriesCode & ") as Varchar))"

        ' This is the numeric part alone, built from the same Max(SBillNo) lookup. In the row it
        ' fills the SBillNo column, while the text built above fills the BillNo column.
        BillNo = "(Select Case When Max(SBillNo) " & _
            "Is Null Then 1 Else Max(SBillNo)+1 End From " & TrnMainTbl & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" _
            & Val(FSessId) & BillSeriesCode & ")"

        ' Without the GSTR option, the user-facing numbers are the same expressions as the main
        ' bill numbers.
        UserSBillNo = SBillNo
        UserBillNo = BillNo

        ' With GSTR ticked, the user numbers follow their own series over rows marked IsGSTR='Y',
        ' taken from Max(UserSBillNo), with a "." after the tax type. BillSeriesCode is replaced
        ' only after BillNo and SBillNo are built, so the main numbers keep the invoice-type
        ' filter.
        If ChkBxGenGSTR.Checked = True Then
            BillSeriesCode = " AND IsGSTR='Y'"
            UserSBillNo = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(BillTaxType) & Trim(".") & "/" _
                & Trim(Disp_FYPrefix) _
                & "'+ Cast((Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " _
                & TrnMainTbl & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" _
                & Val(FSessId) & BillSeriesCode & ") as Varchar))"

            UserBillNo = "(Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " _
               & TrnMainTbl & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" _
               & Val(FSessId) & BillSeriesCode & ")"
        End If

        ' A blank or zero party group id is sent as -1. The group's Prefix is then looked up in
        ' M_GroupMaster and written to both the CType and FType columns.
        If Val(TxtPartyGroupId.Text) = 0 Then CCardType_ = "-1" Else CCardType_ = Val(TxtPartyGroupId.Text)
        Dim CCardTypeNm_ As String = Val(LoginGroupId)
        GroupPrefix = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(CCardType_) & "", "", "Prefix", "-1")

        If TxtPartyName.Visible = False Then
            CSoldBy = Trim(SoldBy)
            CSoldByNm = Trim(SoldBy_Name)
        Else
            CSoldBy = Trim(TxtPartyCode.Text)
            CSoldByNm = Trim(TxtPartyName.Text)
        End If

        Try

            Dim BillBv As String = "0"
            Dim BillCv As String = "0"
            Dim BillPv As String = "0"
            Dim BillRp As String = "0"
            Dim BillCommssn As String = "0"
            Dim Bill_TotalQty As String = "0"
            Dim BillTotalMrp As String = "0"
            Dim BillTotalTax As String = "0"
            Dim BillRndOff As String = "0"
            Dim PayableAmt As String = "0"
            Dim BillDiscPer As String = "0"
            Dim BillDiscAmt As String = "0"
            Dim BillNetPayable As String = "0"
            Dim CRefundAmt_ As String = "0"
            Dim DImported_ As String = "N"
            Dim BillTotalFPoint As String = "0"
            Dim IsKitBv_ As String = "N"
            Dim ItemType As String = "N"
            Dim BillTaxAmt As String = "0"
            Dim BillDiscVal As String = "0"
            Dim IsCommssnAsTDisc As String = "N"
            Dim CommssnOn_ As String = "N"
            Dim Conatct_ As String = "N"

            ' The product type combo value is written twice: as ItemType on each line and in the
            ' WalletType column.
            Conatct_ = Trim(CmbProductType.SelectedValue)
            ItemType = Trim(Conatct_)

            '-----------Assign Totals For Bill------------''

            Dim RecvAmt_ As String = Val(TxtRecvAmt.Text)
            Dim ChangeAmt_ As String = Val(LblRetToCust.Text)

            BillTaxAmt = Val(TxtTotalTaxAmt.Text)

            BillDiscVal = Val(TxtTradeDisc.Text)

            BillBv = Val(TxtTotalBV.Text)
            BillCv = Val(TxtTotalCV.Text)
            BillPv = Val(TxtTotalPV.Text)
            BillRp = Val(TxtTotalRP.Text)
            BillCommssn = Val(TxtTotalCommssn.Text)

            Bill_TotalQty = Val(TxtTotalQty.Text)
            BillTotalMrp = Val(TxtAmount.Text)
            BillTotalTax = Val(TxtTotalTaxAmt.Text)
            BillRndOff = Val(TxtRndOff.Text)
            PayableAmt = Val(TxtTotalAmount.Text)
            BillDiscPer = Val(TxtCashDiscPer.Text)
            BillDiscAmt = Val(TxtCashDiscAmt.Text)
            BillNetPayable = Val(TxtNetPayable.Text)

            BillTotalFPoint = Val(TxtTotalFPoint.Text)
            BillTotalVDisc_Value = Val(TxtTotalVDiscount.Text)

            ' Trade discount plus cash discount; for example, 50 + 20 gives 70 in
            ' TotalDiscountAmt.
            Dim BillTotalDisc As String = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)

            CRefundAmt_ = Val(TxtWalletAmt.Text)
            Bill_Total_CGST_Amt = Val(TxtTotalCGSTAmt.Text)
            Bill_Total_IGST_Amt = Val(TxtTotalIGSTAmt.Text)

            ' Row 0 holds the headers, so data starts at row 1. Rows with an empty product id,
            ' such as the blank entry line Load_GridProperties adds, are skipped and produce no
            ' SQL.
            For i = 1 To GridData.Rows - 1

                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then

                    Dim ProdId_ As String = ""
                    Dim ProdName_ As String = ""
                    Dim Rate_ As String = "0"
                    Dim MRP_ As String = "0"
                    Dim DP_ As String = "0"
                    Dim Barcode_ As String = ""
                    Dim BatchNo_ As String = ""
                    Dim Qty_ As String = "0"
                    Dim Discount_ As String = "0"
                    Dim DiscountValue_ As String = "0"
                    Dim DiscAmt_ As String = "0"
                    Dim NetAmount_ As String = "0"
                    Dim TaxableValue As String = "0"
                    Dim Tax_ As String = ""
                    Dim TaxAmt_ As String = "0"
                    Dim CashReward_ As String = "0"
                    Dim IsCashDisc_ As String = "0"
                    Dim BV_ As String = "0"
                    Dim CV_ As String = "0"
                    Dim PV_ As String = "0"
                    Dim RP_ As String = "0"
                    Dim BvValue_ As String = "0"
                    Dim CVValue_ As String = "0"
                    Dim PVValue_ As String = "0"
                    Dim RPValue_ As String = "0"
                    Dim ProdCommssn_ As String = "0"
                    Dim ProdCommssnAmt_ As String = "0"
                    ' TaxType_, IsKit_ and ProdType_ are not declared in this method. They are
                    ' shared state, overwritten on each row, and after the loop they hold the last
                    ' saved line's values.
                    TaxType_ = ""
                    Dim FPoint_ As String = "0"
                    Dim VDisc_ As String = "0"
                    Dim VDiscValue_ As String = "0"

                    ' The literal indexes follow the column order set in Load_GridProperties: 2
                    ' product name, 3 to 5 MRP, DP and rate, 8 to 12 per-unit points, 14 to 18
                    ' their totals, 19 to 26 discounts, commission, net and taxable amounts. Any
                    ' reordering of that header string must be mirrored here.
                    ProdId_ = Trim(GridData.Cell(i, ClmNo_ProdId).Text).Replace("'", "''")
                    ProdName_ = Trim(GridData.Cell(i, 2).Text).Replace("'", "''")
                    MRP_ = Trim(GridData.Cell(i, 3).DoubleValue)
                    DP_ = Trim(GridData.Cell(i, 4).DoubleValue)
                    Rate_ = Trim(GridData.Cell(i, 5).DoubleValue)
                    BatchNo_ = Trim(GridData.Cell(i, ClmNo_BatchNo).Text).Replace("'", "''")
                    Barcode_ = Trim(GridData.Cell(i, 7).Text).Replace("'", "''")
                    BV_ = Trim(GridData.Cell(i, 8).DoubleValue)
                    CV_ = Trim(GridData.Cell(i, 9).DoubleValue)
                    PV_ = Trim(GridData.Cell(i, 10).DoubleValue)
                    RP_ = Trim(GridData.Cell(i, 11).DoubleValue)
                    FPoint_ = Trim(GridData.Cell(i, 12).DoubleValue)
                    Qty_ = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    BvValue_ = Trim(GridData.Cell(i, 14).DoubleValue)
                    CVValue_ = Trim(GridData.Cell(i, 15).DoubleValue)
                    PVValue_ = Trim(GridData.Cell(i, 16).DoubleValue)
                    RPValue_ = Trim(GridData.Cell(i, 17).DoubleValue)
                    Dim FPointValue_ As String = Trim(GridData.Cell(i, 18).DoubleValue)
                    VDisc_ = Trim(GridData.Cell(i, 19).DoubleValue)
                    VDiscValue_ = Trim(GridData.Cell(i, 20).DoubleValue)
                    Discount_ = Trim(GridData.Cell(i, 21).DoubleValue)
                    DiscountValue_ = Trim(GridData.Cell(i, 22).DoubleValue)
                    ProdCommssn_ = Trim(GridData.Cell(i, 23).DoubleValue)
                    ProdCommssnAmt_ = Trim(GridData.Cell(i, 24).DoubleValue)
                    NetAmount_ = Trim(GridData.Cell(i, 25).DoubleValue)
                    TaxableValue = Trim(GridData.Cell(i, 26).DoubleValue)
                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text))
                    ' Column 28 holds the SGST percentage and 29 its amount; they fill the generic
                    ' Tax and TaxAmount columns, while CGST and IGST have their own columns.
                    Tax_ = Trim(GridData.Cell(i, 28).DoubleValue)
                    TaxAmt_ = Trim(GridData.Cell(i, 29).DoubleValue)
                    Dim TotalAmt As String = Trim(GridData.Cell(i, 30).DoubleValue)
                    DiscAmt_ = Val(DiscountValue_)
                    Dim OfferUID_ As String = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)
                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text))
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text))

                    IsKitBv_ = IsKit_
                    IsCommssnAsTDisc = Trim(UCase(GridData.Cell(i, 35).Text))
                    CommssnOn_ = Trim(UCase(GridData.Cell(i, 36).Text))

                    HSNCode_ = Trim(GridData.Cell(i, ClmNo_HSNCode).Text).Replace("'", "''")
                    UOM_ = Trim(GridData.Cell(i, ClmNo_UOM).Text).Replace("'", "''")
                    Grid_CGST = Trim(GridData.Cell(i, ClmNo_CGST).DoubleValue)
                    Grid_CGSTAmt = Trim(GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue)
                    Grid_IGST = Trim(GridData.Cell(i, ClmNo_IGST).DoubleValue)
                    Grid_IGSTAmt = Trim(GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue)

                    ' The user numbers are added in the order UserBillNo, UserSBillNo. That places
                    ' the numeric value in the UserSBillNo column and the text in the UserBillNo
                    ' column, matching the main numbers below.
                    Dim SSeries_ As String = "" + Trim(UserBillNo) + "," + Trim(UserSBillNo) + ""

                    ' UNION ALL keeps every line, even two identical product lines, so each grid
                    ' row becomes its own table row.
                    If BillQuery <> "" Then BillQuery = BillQuery + " UNION ALL "

                    ' The value order must match the column list in the INSERT below, one-to-one.
                    ' A missing cheque number is sent as "0", and a cheque date still holding the
                    ' GetDate() marker is replaced by the formatted server date.
                    BillQuery = BillQuery & "SELECT " & Val(FSessId) & "," & Val(SessId) & "," & SSeries_ & "," & _
                        Trim(BillNo) & "," & Trim(SBillNo) & ",'" & Trim(RefNo_) & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & _
                        "','" & Trim(GroupPrefix) & "','" & Trim(SoldBy) & "','" & Trim(SoldBy) & "','" & Trim(GroupPrefix) & _
                        "','" & Trim(CCardNo) & "','" & Trim(CCardNm) & "','" & Val(CCardTypeNm_) & "','" & If(ChqNo_ = "", "0", Trim(ChqNo_).Replace("'", "''")) & _
                        "','" & If(ChqDate_ = CurDate, Format(Get_ServerDate(), "dd-MMM-yyyy"), ChqDate_) & "','" & Val(ChqAmt_) & "','" & Trim(BankId_) & _
                        "','" & Trim(BankNm_) & "','" & Val(Blank_) & "',"

                    BillQuery = BillQuery & "'" & Val(BillTaxAmt) & "','" & Val(Blank_) & "','" & Val(BillDiscVal) & "','" & _
                        Val(Blank_) & "','" & Val(BillBv) & "','" & Val(BillCv) & "','" & Val(BillPv) & "','" & Val(BillRp) & _
                        "','" & Val(BillNetPayable) & "','" & Val(BillTotalMrp) & "','" & Val(BillRndOff) & "','" & _
                        Val(CRefundAmt_) & "','" & Trim(PayModeStr) & "','" & Trim(UCase(BvTransfer_)) & "','" & Trim(RmkNo_) & _
                        "','" & Trim(DImported_) & "','" & Val(Blank_) & "'," & Trim(CurDate) & ",'" & Trim(Blank_) & "','" & _
                        Trim(Blank_) & "',"

                    ' Here STaxAmt fills RefId, DelvAddress fills RefName and PaymentDtl_ fills
                    ' JType. The party code is written to FCode, BillTo and BillFor.
                    BillQuery = BillQuery & "'" & Trim(Blank_) & "','" & Val(Blank_) & "','" & Trim(Blank_) & "','" & _
                        Trim(Blank_) & "','" & Val(STaxAmt) & "','" & Trim(DelvAddress) & "','" & Trim(PaymentDtl_) & "','" & _
                        Val(Blank_) & "','" & Trim(CCardNo) & "','" & Val(PSessId) & "','" & Trim(CCardNo) & "','" & _
                        Trim(Blank_) & "','" & Trim(IsBillCancelled) & "','" & Trim(IsCredit_) & "','" & Trim(InvoiceType) & _
                        "','" & Val(BillTotalDisc) & "','" & Val(BillTotalVDisc_Value) & "','" & Val(Blank_) & "','" & _
                        Trim(Blank_) & "','" & Val(Blank_) & "','" & Trim(Blank_) & "',"

                    ' The workstation's MAC_Address fills the UID column; Get_LastBillNo later
                    ' looks up the saved bill by it.
                    BillQuery = BillQuery & "'" & Val(BillTotalFPoint) & "','" & Val(Bill_TotalQty) & "','" & Val(BillCommssn) & _
                        "','" & Val(Blank_) & "','" & Val(RecvAmt_) & "','" & Val(ChangeAmt_) & "','" & Val(UserId) & "','" & _
                        Trim(LoginUserNm).Replace("'", "''") & "','" & Trim("v25.01.001") & "','" & Val(BillDiscPer) & "','" & Val(BillDiscAmt) & _
                        "','" & Trim(PayPrefix_) & "','" & Trim(FormNo) & "','" & Trim(InTransit_) & "','" & Trim(MAC_Address) & _
                        "',"

                    ' Line-level product values start here, beginning with the ProductId column.
                    ' Everything before this point is header data repeated on every line.
                    BillQuery = BillQuery & "'" & Trim(ProdId_) & "','" & Trim(ProdName_) & "','" & _
                        Trim(BatchNo_) & "','" & Trim(Barcode_) & "','" & _
                        Val(Qty_) & "','" & Val(MRP_) & "','" & Val(DP_) & "','" & Val(Rate_) & "','" & Val(BV_) & "','" & Val(BvValue_) & _
                        "','" & Val(CV_) & "','" & Val(CVValue_) & "','" & Val(PV_) & "','" & Val(PVValue_) & "','" & Val(RP_) & "','" & _
                        Val(RPValue_) & "','" & Trim(IsKitBv_).Replace("'", "''") & "','" & Trim(TaxType_).Replace("'", "''") & "',"

                    ' BillOn_ fills the IMEINo column, the delivery place fills DelvPlace, and
                    ' FoodCoupon fills CommRecvdPer.
                    BillQuery = BillQuery & "'" & Val(Tax_) & "','" & Val(TaxAmt_) & "','" & Val(Discount_) & "','" & _
                        Val(DiscountValue_) & "','" & Val(NetAmount_) & "','" & Trim(Blank_) & "','" & Trim(DImported_) & _
                        "','" & Trim(UCase(BillOn_)) & "','" & Trim(Blank_) & "','" & Trim(ItemType) & "','" & Val(VDisc_) & _
                        "','" & Val(VDiscValue_) & "','" & Val(FPoint_) & "','" & Val(FPointValue_) & "','" & _
                        Val(ProdCommssn_) & "','" & Val(ProdCommssnAmt_) & "','" & Val(OfferUID_) & "','" & _
                        Trim(UCase(IsKit_)).Replace("'", "''") & "','" & Trim(UCase(ProdType_)).Replace("'", "''") & "','" & Trim(ReturnToCustAmt) & "','" & _
                        Val(FoodCoupon) & "','" & Val(LblCommssnRecvdAmt.Text) & "',"

                    BillQuery = BillQuery & "'" & Trim(UCase(IsCommssnAsTDisc)).Replace("'", "''") & "','" & Trim(UCase(CommssnOn_)).Replace("'", "''") & "','" & _
                        Trim(PaymentDtl_) & "','" & Val(CmbCourier.SelectedValue) & "','" & _
                        Trim(CmbCourier.Text).Replace("'", "''") & "'"

                    ' IsGSTR records whether the GSTR series was used. That flag is what the GSTR
                    ' Max() lookup filters on for the next bill.
                    BillQuery = BillQuery & ",'" & Trim(HSNCode_) & "','" & Trim(UOM_) & "','" & Val(Grid_CGST) & "','" & _
                        Val(Grid_CGSTAmt) & "','" & Val(Grid_IGST) & "','" & Val(Grid_IGSTAmt) & "','" & _
                        Val(Bill_Total_CGST_Amt) & "','" & Val(Bill_Total_IGST_Amt) & "','" & Trim(UCase(InvoiceType)) & _
                        "','" & Trim(UCase(Conatct_)) & "','" & IIf(ChkBxGenGSTR.Checked, "Y", "N") & "'"
                End If

            Next

            ' The pay-mode SQL receives the same number expressions and runs first, separated by
            ' ";", so it is evaluated before this bill's rows exist.
            Sql = Gen_PayMode_Query(SBillNo, BillNo, InvoiceType)
            ' With no product rows, BillQuery is empty and the INSERT has no SELECT after its
            ' column list.
            Sql = Sql + ";" + "INSERT INTO " + TblNm & "(FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy," + _
                "BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName,FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue," + _
                "TotalCVValue,TotalPVValue,TotalRPValue,NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer,Remarks,DispatchStatus,LR," + _
                "LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName," + _
                "JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType,TotalDiscountAmt,VDiscountAmt," + _
                "ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward," + _
                "RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,STNFormNo," + _
                "InTransit,UID,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate," + _
                "BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount," + _
                "NetAmount,DSeries,DImported,IMEINo,BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue," + _
                "ProdCommssn,ProdCommssnAmt,OfferUID,IsKit,ProdType,DelvPlace," + _
                "CommRecvdPer,CommRecvdAmt,IsCommssnAsTDisc,CommssnOn,PaymentDtl,CourierId,CourierName,HSNCode,UOM," + _
                "CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,WalletType,IsGSTR)"

            Sql = Sql + BillQuery

            ' The pay-mode statements and the bill insert are sent as a single batch after passing
            ' through Add_SqlTransaction.
            Sql = Add_SqlTransaction(Sql)

            Dim IsUpdate As Boolean = False
            ' A failure here is caught locally: the form keeps its data for a retry, and IsUpdate
            ' stays False so no SMS, print or reset follows.
            Try
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
                MsgBox("Party Bill Generated Successfully.", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "Generated!!!")
                IsUpdate = True
            Catch ex As Exception
                MsgBox("Occurred Error While Generating Bill." & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Bill Not Saved!!!")
                TxtRefNo.SelectAll() : TxtRefNo.Focus()
            End Try


            If IsUpdate = True Then
                ' The bill number was produced on the server, so it is read back by this machine's
                ' MAC address for the SMS and print.
                Dim LBill As String = Get_LastBillNo(MAC_Address, "", False)

                Try
                    ' The SMS is skipped when there is no stored bill number, no party name or a
                    ' zero net payable. An SMS error gets its own message and does not stop the
                    ' print prompt.
                    If ChkBxSMS.Checked = True Then
                        If Trim(LBill) = "" Or Trim(TxtPartyName.Text) = "" Or Val(TxtNetPayable.Text) = 0 Then
                            GoTo 1001
                        End If
                        Dim SMSMsg As String = ""
                        If (Trim(UCase(CmbBillType.SelectedValue)) = "K") Then
                            SMSMsg = "Dear " & Trim(TxtPartyName.Text) & ", we have transferred pin against invoice no. " & Trim(LBill) & " and invoice amount is Rs." & Val(TxtNetPayable.Text) & "/-."
                        Else
                            SMSMsg = "Dear " & Trim(TxtPartyName.Text) & ", we have generated invoice of Rs." & Val(TxtNetPayable.Text) & "/- against Invoice No. " & Trim(LBill) & "."
                        End If
                        Send_Trans_Sms_Code(Val(TxtMobileNo.Text), SMSMsg)

                    End If
1001:
                Catch ex As Exception
                    MsgBox("Occurred Error While Sending SMS." & vbNewLine & ex.Message, _
                     MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "SMS Not Sent!!!")
                End Try

                ' A missing bill number produces a message instead of a print call. Print errors
                ' are caught here, so the form is still reset.
                If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    Try
                        If Trim(LBill) = "" Then
                            MsgBox("Bill Not Found.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sorry!!!")
                        Else
                            Call Print_Bill(Trim(LBill), False, False, CInt(Val(FSessId)), False, False)
                        End If
                    Catch ex As Exception
                        MsgBox("Occurred Error In Print Preview!!!" & vbNewLine & ex.Message, _
                         MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Not Print!!!")
                    End Try
                End If
                ' Both arguments convert to True, so the grid and the party details are cleared
                ' for a new bill.
                Call Reset_Form(1, 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Call Reset_Form(1, 1)
            TxtRefNo.SelectAll() : TxtRefNo.Focus()

        End Try


    End Sub

End Class
