Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Save_Record builds one INSERT ... SELECT statement that has one SELECT per grid line holding
    ''' a product id. Each SELECT repeats every bill-level value next to that line's product values,
    ''' so the bill is stored as one row per product. The pay-mode query is put before the INSERT,
    ''' and the whole text runs in a single FireQuery call. Only after a successful run does it send
    ''' the SMS, ask about printing and reset the form.
    ''' </summary>
    Private Sub Save_Record()
        Dim FYearSessId As Integer
        Sql = ""
        Dim BankCode, ChqBankName, BillFor, BillNo, FCode, BillTo, InvoiceType, NullStr, StockTypeCode As String
        Dim TotalCashBackEarned, TotalCashBackUsed, CGSTAmount, CGSTPer, ChqDate, ChqDDAmt, ChqDDNo As String
        Dim CommssnOn, CommssnRecvdPer, CouponAmt, PartyGroupPrefix, JTypeFld, PayPrefix, DelvPlace, EPPAmt As String
        Dim TaxFrmNo, AiryDateTime, HSNCode, CustType, IGSTAmount, IGSTPer, InvoiceTypeCond As String
        Dim SoldBy_Prefix, SoldByNm, IsCommssnAsTDisc, IsCredit, IsReceive, OfferUID, PartyCode As String
        Dim PartyGroupFld, PartyName, PaymentDtl, PMode, RecvAmt, RefId, RefName, RefNo, Remarks, RetToCustAmt As String
        Const Version As String = "v25.01.001"
        ' TblNm_XX and Tbl (set below) both come from Sv_TblNm. The INSERT target and the SBillNo
        ' subquery therefore always name the same table.
        Dim TblNm_XX As String = Sv_TblNm
        StockTypeCode = "N"
        Dim SBillNo, LoginGroupPartyCode As String
        Dim SQQry As String = ""
        SoldBy_Prefix = ""
        SoldByNm = ""
        PartyGroupPrefix = ""
        PartyGroupFld = ""
        NullStr = ""
        Remarks = ""
        RefId = ""
        RefName = ""
        PartyCode = ""
        PartyName = ""
        IsCredit = ""
        Dim Tbl, TotalCGSTAmount, TotalIGSTAmount As String
        ' These totals are Strings that are given numbers. VB converts them implicitly, so 0 is
        ' stored as "0". Each value is passed through Val again when the SQL text is built.
        Dim TotalVoucherDiscount As String = 0
        PMode = ""
        JTypeFld = ""
        PayPrefix = ""
        TaxFrmNo = 0
        BillFor = ""
        BillTo = ""
        ' These are the defaults for the cheque/DD fields. The branch below always overwrites all
        ' of them, so the defaults only matter if that block changes.
        ChqDDNo = "0"
        ChqDate = ""
        ChqDDAmt = "0"
        BankCode = "0"
        ChqBankName = ""
        SBillNo = ""
        BillNo = ""
        DelvPlace = ""
        PaymentDtl = ""
        RecvAmt = 0
        RetToCustAmt = 0
        CommssnRecvdPer = "0"
        IsCommssnAsTDisc = "N"
        CommssnOn = "N"
        Dim UOM, UserBillNo, UserSBillNo As String
        Dim VoucherAmt As String = 0
        CouponAmt = 0
        EPPAmt = 0
        TotalCashBackEarned = 0
        TotalCashBackUsed = 0
        HSNCode = ""
        UOM = ""
        CGSTPer = "0"
        CGSTAmount = "0"
        IGSTPer = "0"
        IGSTAmount = "0"
        TotalCGSTAmount = "0"
        TotalIGSTAmount = "0"

        Dim DiscPercent, Tbl1_BarCode, Tbl1_BatchNo, ProductDisc, ProductAmt, BillAdrs_Cust, BVAmount, BV, WalletAmt As String
        Dim CashDiscAmount, CashDiscPer, ProdCommssnAmt, ProdCommssn As String
        Dim iRows As Integer
        Dim CV, CVAmt, DiscAmt, IsVoucherProd, TaxAmt, DP, DP1, FPoint, FPointAmt As String
        Dim result As Boolean
        Dim ComboKit, ItemType, MRP, GrossAmount, NetPayable, DispatchStatus, Tbl1_ProductId, ProductNm As String
        Dim PV, PVAmt, Qty, RndOff, RP, RPAmount, Rate, BillAdrs_ShipTo, TaxPer, NetAmt As String
        Dim TotalAmount, Tbl1_IsExtraProd, TotalBvValue, TotalCommssn, TotalCVValue, TotalDiscountAmt, TotalFPoint As String
        Dim TotalPVValue, TotalQty, TotalRPValue, TotalTaxAmt, TotalTaxAmount, TotalDiscount, DiscountVal As String
        Dim VDiscount, VDiscountValue, WalletTypeVal, UserBillFld As String
        Dim LastBillNo, PinText, BVText As String

        ' This replaces the "N" set above. If the combo has no selected value, Trim(UCase(...))
        ' gives an empty string rather than "N". The result goes into the BvTransfer column.
        StockTypeCode = Trim(UCase(CmbBillType.SelectedValue))
        ' Only one instrument is stored, because each row has a single
        ' ChDDNo/ChDate/ChAmt/BankCode set. Because of the ElseIf, cheque details win when both
        ' Cheque and DD are ticked.
        If ChkBxChq.Checked Then
            ChqDDNo = Trim(TxtChqNo.Text)
            ChqDate = Format(DTPChq.Value, "dd-MMM-yyyy")
            ChqDDAmt = Val(TxtChqAmt.Text)
            ' Single quotes are doubled because the bank name is later placed inside a '...'
            ' literal in the SQL text. The same doubling is applied to every free-text field
            ' below.
            ChqBankName = Trim(CmbChqBank.Text).Replace("'", "''")
            BankCode = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked Then
            ChqDDNo = Trim(TxtDDNo.Text)
            ChqDate = Format(DTPDD.Value, "dd-MMM-yyyy")
            ChqDDAmt = Val(TxtDDAmt.Text)
            ChqBankName = Trim(CmbDDBank.Text).Replace("'", "''")
            BankCode = Val(CmbDDBank.SelectedValue)
        Else
            ChqDDNo = ""
            ChqDate = ""
            ChqDDAmt = Val(0)
            ChqBankName = Trim("")
            BankCode = Val(0)
        End If

        ' When AccessibleDescription is blank or non-numeric, FYearSessId keeps its Integer
        ' default of 0, and 0 is what gets written to FSessId.
        If Val(CmbYear.AccessibleDescription) > 0 Then FYearSessId = CInt(Val(CmbYear.AccessibleDescription))
        ' Cashback earned is the total times the ratio divided by 100, rounded to 2 places. For
        ' example, a total of 1250 with a ratio of 2 gives 25. If the box is unticked or either
        ' value is not positive, it stays 0.
        If ChkBxUseCashBack.Checked And Val(TxtTotalAmount.Text) > 0 And Val(_CashBackEarnRatio) > 0 Then TotalCashBackEarned = Math.Round(Val(TxtTotalAmount.Text) * Val(_CashBackEarnRatio) / 100, 2)

        ' This is the coupon minimum check. When coupons are entered but the total is below the
        ' amount in lblBillAmt, nothing is saved. For example, with a minimum of 2000 and a total
        ' of 1800, the coupon labels are restored from VValue, MBillAmt and MaxDiscount, and the
        ' coupon count and amount are zeroed.
        If Val(TxtNoOfCoupons.Text) > 0 Then
            If Val(TxtTotalAmount.Text) < Val(lblBillAmt.Text) Then
                MsgBox("Please Billing at least " & lblBillAmt.Text & " Rs.", MsgBoxStyle.Information)
                lblVValue.Text = VValue
                lblBillAmt.Text = MBillAmt
                LblMaxDiscount.Text = MaxDiscount
                TxtNoOfCoupons.Text = 0
                TxtCouponAmt.Text = 0
                ChkBxCouponDisc.Checked = False
                PnlProdVoucher.Visible = False
                TxtNoOfCoupons.Focus()
                Exit Sub
            End If
        End If

        ' CustType is written as the IDType column of every row.
        If IsPreferCustomer Then
            CustType = "C"
        Else
            CustType = "D"
        End If

        ' The return value is ignored. The call matters because it refills PayMode_Str,
        ' PaymentDetail_Str and PayMode_Prefix, which are read on the next lines. It must
        ' therefore run before those assignments and after the pay amounts are final.
        Generate_PayModeString()
        PMode = PayMode_Str
        PaymentDtl = PaymentDetail_Str
        JTypeFld = Trim(NullStr)
        PayPrefix = PayMode_Prefix
        ' The commission percentage is taken only when a received-commission amount is shown.
        ' Otherwise it keeps its default of "0".
        If Val(LblCommssnRecvdAmt.Text) > 0 Then CommssnRecvdPer = Val(Commssn_RecvdOnSalePer)

        ' AiryDateTime holds the SQL text GetDate(), not a date. It is written unquoted into the
        ' LRDate value, so the server fills that column. It also serves as a marker for an empty
        ' cheque date.
        AiryDateTime = "GetDate()"
        ' Because of this, ChqDate is never blank. The row builder checks for the marker and
        ' writes Get_ServerDate() formatted as dd-MMM-yyyy in its place.
        If ChqDate = "" Then ChqDate = AiryDateTime
        IsReceive = "R"
        InvoiceType = Trim(UCase(CmbInvoiceType.SelectedValue))
        IsCredit = "F"
        RefNo = Trim(TxtRefNo.Text).Replace("'", "''")
        Remarks = Trim(TxtRemarks.Text).Replace("'", "''")
        ' Val("") is 0, so RefId becomes "0" and RefName becomes empty for every bill saved here.
        RefId = Val(NullStr)
        RefName = Trim(NullStr)
        DelvPlace = Trim(TxtDelvPlace.Text).Replace("'", "''")
        PartyCode = Trim(TxtPartyCode.Text).Replace("'", "''")
        PartyName = Trim(TxtPartyName.Text).Replace("'", "''")

        ' BillFor "RB", IsReceive "R" and IsCredit "F" are fixed values that every row from this
        ' form carries.
        BillFor = "RB"
        TaxFrmNo = Val(TxtFormNo.Text)
        Tbl = Sv_TblNm
        InvoiceTypeCond = ""
        FCode = "BOS"
        If Disp_FYPrefix = "17-18/" Then
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then
                FCode = "TI"
            Else
                If True Then InvoiceTypeCond = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
            End If
        Else
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then FCode = "TI"
            If True Then InvoiceTypeCond = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
        End If

        ' SBillNo is SQL text, not a number. It is written unquoted into each row, so the server
        ' evaluates it: the highest existing SBillNo plus 1, or 1 when the table is empty. For
        ' example, a highest value of 41 yields 42.
        SBillNo = "(SELECT Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End FROM " & Tbl & ")"
        ' BillNo receives the same expression, so the BillNo and SBillNo columns are computed
        ' identically. Gen_PayMode_Query also gets this text.
        BillNo = SBillNo
        ' UserBillNo is already a quoted, escaped SQL literal. UserSBillNo is numeric and becomes
        ' 0 when AccessibleDescription is blank. The two are joined into adjacent columns inside
        ' the loop.
        UserBillNo = "'" & Trim(TxtBillNo.Text).Replace("'", "''") & "'"
        UserSBillNo = Val(TxtBillNo.AccessibleDescription)

        ' A blank or zero group id is stored as "-1". The group lookup below is then asked for
        ' GroupId=-1, with "-1" also passed as its last argument.
        If Val(TxtPartyGroupId.Text) = 0 Then
            PartyGroupFld = "-1"
        Else
            PartyGroupFld = Val(TxtPartyGroupId.Text)
        End If
        ' LoginGroupPartyCode is what each row writes into the SupplierId column.
        LoginGroupPartyCode = Val(LoginGroupId)
        PartyGroupPrefix = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(PartyGroupFld) & "", "", "Prefix", "-1")
        If TxtPartyName.Visible = False Then
            SoldBy_Prefix = Trim(SoldBy)
            SoldByNm = Trim(SoldBy_Name)
        Else
            SoldBy_Prefix = Trim(TxtPartyCode.Text)
            SoldByNm = Trim(TxtPartyName.Text)
        End If

        ' Everything from here on, including the grid walk and the query run, is inside this Try.
        ' An unexpected error shows its message and moves focus to the reference number without
        ' resetting the form.
        Try
            TotalBvValue = "0"
            TotalCVValue = "0"
            TotalPVValue = "0"
            TotalRPValue = "0"
            TotalCommssn = "0"
            TotalQty = "0"
            TotalAmount = "0"
            TotalTaxAmt = "0"
            RndOff = "0"
            GrossAmount = "0"
            CashDiscPer = "0"
            CashDiscAmount = "0"
            NetPayable = "0"
            WalletAmt = "0"
            DispatchStatus = "N"
            TotalFPoint = "0"
            DP1 = "0"
            ComboKit = "N"
            ItemType = "N"
            TotalTaxAmount = "0"
            TotalDiscount = "0"
            WalletTypeVal = "N"
            ' WalletTypeVal briefly carries the product type so that ItemType can take it. It is
            ' then fixed to "E", which is the value the WalletType column receives.
            WalletTypeVal = Trim(CmbProductType.SelectedValue)
            ItemType = Trim(WalletTypeVal)
            WalletTypeVal = "E"

            ' The header totals are read once from the summary boxes and then copied unchanged
            ' into every product row. Val turns blank boxes into 0.
            TotalTaxAmount = Val(TxtTotalTaxAmt.Text)
            TotalDiscount = Val(TxtTradeDisc.Text)
            TotalBvValue = Val(TxtTotalBV.Text)
            TotalCVValue = Val(TxtTotalCV.Text)
            TotalPVValue = Val(TxtTotalPV.Text)
            TotalRPValue = Val(TxtTotalRP.Text)
            TotalCommssn = Val(TxtTotalCommssn.Text)
            TotalQty = Val(TxtTotalQty.Text)
            TotalAmount = Val(TxtAmount.Text)
            TotalTaxAmt = Val(TxtTotalTaxAmt.Text)
            RndOff = Val(TxtRndOff.Text)
            GrossAmount = Val(TxtTotalAmount.Text)
            CashDiscPer = Val(TxtCashDiscPer.Text)
            CashDiscAmount = Val(TxtCashDiscAmt.Text)
            NetPayable = Val(TxtNetPayable.Text)
            TotalFPoint = Val(TxtTotalFPoint.Text)
            TotalVoucherDiscount = Val(TxtTotalVDiscount.Text)
            ' The total discount amount is the trade discount plus the cash discount. For example,
            ' 50 and 20 give 70.
            TotalDiscountAmt = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            RecvAmt = Val(TxtRecvAmt.Text)
            RetToCustAmt = Val(LblRetToCust.Text)
            WalletAmt = Val(TxtWalletAmt.Text)
            VoucherAmt = Val(TxtVoucherAmt.Text)
            CouponAmt = Val(TxtCouponAmt.Text)
            EPPAmt = Val(TxtEPPAmt.Text)
            TotalCashBackUsed = Val(TxtCBAmt.Text)
            TotalCGSTAmount = Val(TxtTotalCGSTAmt.Text)
            TotalIGSTAmount = Val(TxtTotalIGSTAmt.Text)

            BillAdrs_Cust = ""
            BillAdrs_ShipTo = ""
            iRows = 0
            ' Grid row 0 is never read. Rows whose product-id cell is blank are skipped, so empty
            ' grid lines produce no SELECT.
            For i = 1 To GridData.Rows - 1
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then
                    Tbl1_ProductId = ""
                    ProductNm = ""
                    Rate = "0"
                    MRP = "0"
                    DP = "0"
                    Tbl1_BarCode = ""
                    Tbl1_BatchNo = ""
                    Qty = "0"
                    DiscPercent = "0"
                    DiscAmt = "0"
                    DiscountVal = "0"
                    NetAmt = "0"
                    IsVoucherProd = "0"
                    TaxPer = ""
                    TaxAmt = "0"
                    ProductDisc = "0"
                    ProductAmt = "0"
                    BV = "0"
                    CV = "0"
                    PV = "0"
                    RP = "0"
                    BVAmount = "0"
                    CVAmt = "0"
                    PVAmt = "0"
                    RPAmount = "0"
                    ProdCommssn = "0"
                    ProdCommssnAmt = "0"
                    TaxType_ = ""
                    FPoint = "0"
                    VDiscount = "0"
                    VDiscountValue = "0"
                    DP1 = "0"
                    ' iRows counts only the lines actually written. The bill-to and ship-to
                    ' addresses therefore go on the first written row only, and later rows get
                    ' empty strings from the reset on the next lines.
                    iRows = iRows + 1
                    BillAdrs_Cust = ""
                    BillAdrs_ShipTo = ""
                    If Val(iRows) = 1 Then
                        BillAdrs_Cust = Trim(TxtBillToAdrs.Text).Replace("'", "''")
                        BillAdrs_ShipTo = Trim(TxtShipToAdrs.Text).Replace("'", "''")
                    End If

                    Tbl1_ProductId = Trim(GridData.Cell(i, ClmNo_ProdId).Text).Replace("'", "''")
                    ProductNm = Trim(GridData.Cell(i, 2).Text).Replace("'", "''")
                    ' Numeric cells are read through DoubleValue and kept as strings. Val turns
                    ' them back into numbers when the SELECT text is built, so a cell of 12.50 is
                    ' written as 12.5.
                    MRP = Trim(GridData.Cell(i, 3).DoubleValue)
                    DP = Trim(GridData.Cell(i, 4).DoubleValue)
                    Rate = Trim(GridData.Cell(i, 5).DoubleValue)
                    Tbl1_BatchNo = Trim(GridData.Cell(i, ClmNo_BatchNo).Text).Replace("'", "''")
                    Tbl1_BarCode = Trim(GridData.Cell(i, 7).Text).Replace("'", "''")
                    BV = Trim(GridData.Cell(i, 8).DoubleValue)
                    CV = Trim(GridData.Cell(i, 9).DoubleValue)
                    PV = Trim(GridData.Cell(i, 10).DoubleValue)
                    RP = Trim(GridData.Cell(i, 11).DoubleValue)
                    FPoint = Trim(GridData.Cell(i, 12).DoubleValue)
                    Qty = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    BVAmount = Trim(GridData.Cell(i, 14).DoubleValue)
                    CVAmt = Trim(GridData.Cell(i, 15).DoubleValue)
                    PVAmt = Trim(GridData.Cell(i, 16).DoubleValue)
                    RPAmount = Trim(GridData.Cell(i, 17).DoubleValue)
                    FPointAmt = Trim(GridData.Cell(i, 18).DoubleValue)
                    VDiscount = Trim(GridData.Cell(i, 19).DoubleValue)
                    VDiscountValue = Trim(GridData.Cell(i, 20).DoubleValue)
                    DiscPercent = Trim(GridData.Cell(i, 21).DoubleValue)
                    DiscAmt = Trim(GridData.Cell(i, 22).DoubleValue)
                    ProdCommssn = Trim(GridData.Cell(i, 23).DoubleValue)
                    ProdCommssnAmt = Trim(GridData.Cell(i, 24).DoubleValue)
                    NetAmt = Trim(GridData.Cell(i, 25).DoubleValue)
                    IsVoucherProd = Trim(GridData.Cell(i, 26).DoubleValue)
                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text)).Replace("'", "''")
                    TaxPer = Trim(GridData.Cell(i, 28).DoubleValue)
                    TaxAmt = Trim(GridData.Cell(i, 29).DoubleValue)
                    Tbl1_IsExtraProd = Trim(GridData.Cell(i, 30).DoubleValue)
                    DP1 = Trim(GridData.Cell(i, 31).DoubleValue)
                    DiscountVal = Val(DiscAmt)
                    OfferUID = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)

                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text)).Replace("'", "''")
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text)).Replace("'", "''")
                    ComboKit = IsKit_
                    IsCommssnAsTDisc = Trim(UCase(GridData.Cell(i, ClmNo_IsCommssnAsTDisc).Text)).Replace("'", "''")
                    CommssnOn = Trim(UCase(GridData.Cell(i, ClmNo_CommssnOn).Text)).Replace("'", "''")
                    HSNCode = Trim(GridData.Cell(i, ClmNo_HSNCode).Text).Replace("'", "''")
                    UOM = Trim(GridData.Cell(i, ClmNo_UOM).Text).Replace("'", "''")
                    CGSTPer = Trim(GridData.Cell(i, ClmNo_CGST).DoubleValue)
                    CGSTAmount = Trim(GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue)
                    IGSTPer = Trim(GridData.Cell(i, ClmNo_IGST).DoubleValue)
                    IGSTAmount = Trim(GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue)

                    ' UNION ALL joins each line's SELECT. Unlike UNION, it keeps identical rows,
                    ' so two identical product lines are both stored.
                    If SQQry <> "" Then SQQry = SQQry & " UNION ALL "

                    ' This fills the UserSBillNo and UserBillNo columns. UserBillNo carries its
                    ' own quotes, while UserSBillNo is left bare.
                    UserBillFld = "" & Trim(UserSBillNo) & "," & Trim(UserBillNo) & ""

                    ' Values must stay in exactly the same order and number as the column list in
                    ' the INSERT below, so adding or moving a column means changing both in step.
                    ' Note that the party group prefix feeds both CType and FType, SoldBy feeds
                    ' both SoldBy and BillBy, and PartyCode lands in the FCode column.
                    SQQry = SQQry & "SELECT '" & Trim(UCase(CustType)) & "'," & Val(FYearSessId) & "," & Val(SessId) & "," & UserBillFld & "," & Trim(SBillNo) & "," & Trim(BillNo) & ",'" & Trim(RefNo) & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(PartyGroupPrefix) & "','" & Trim(SoldBy) & "','" & Trim(SoldBy) & "','" & Trim(PartyGroupPrefix) & "','" & Trim(PartyCode) & "','" & Trim(PartyName) & "','" & Val(LoginGroupPartyCode) & "','" & If(ChqDDNo = "", "0", Trim(ChqDDNo).Replace("'", "''")) & "','" & IIf(ChqDate = AiryDateTime, Format(Get_ServerDate(), "dd-MMM-yyyy"), ChqDate) & "','" & Val(ChqDDAmt) & "','" & Trim(BankCode) & "','" & Trim(ChqBankName) & "','" & Val(TaxFrmNo) & "',"
                    ' WalletAmt is written to CardAmount and StockTypeCode to BvTransfer.
                    ' AiryDateTime is the only value here left unquoted, so GetDate() runs as a
                    ' function for LRDate.
                    SQQry = SQQry & "'" & Val(TotalTaxAmount) & "','" & Val(NullStr) & "','" & Val(TotalDiscount) & "','" & Val(NullStr) & "','" & Val(TotalBvValue) & "','" & Val(TotalCVValue) & "','" & Val(TotalPVValue) & "','" & Val(TotalRPValue) & "','" & Val(NetPayable) & "','" & Val(TotalAmount) & "','" & Val(RndOff) & "','" & Val(WalletAmt) & "','" & Trim(PMode) & "','" & Trim(UCase(StockTypeCode)) & "','" & Trim(Remarks) & "','" & Trim(DispatchStatus) & "','" & Val(NullStr) & "'," & Trim(AiryDateTime) & ",'" & Trim(NullStr) & "','" & Trim(NullStr) & "',"
                    SQQry = SQQry & "'" & Trim(NullStr) & "','" & Val(NullStr) & "','" & Trim(NullStr) & "','" & Trim(NullStr) & "','" & Val(RefId) & "','" & Trim(RefName) & "','" & Trim(JTypeFld) & "','" & Val(NullStr) & "','" & Trim(UCase(BillTo)) & "','" & Val(PSessId) & "','" & Trim(BillFor) & "','" & Trim(NullStr) & "','" & Trim(IsReceive) & "','" & Trim(IsCredit) & "','" & Trim(InvoiceType) & "','" & Val(TotalDiscountAmt) & "','" & Val(TotalVoucherDiscount) & "','" & Val(NullStr) & "','" & Trim(NullStr) & "','" & Val(NullStr) & "','" & Trim(NullStr) & "',"
                    ' Each row also records the user id, user name, Version constant and
                    ' MAC_Address, along with the three strings built by Generate_PayModeString
                    ' (PayMode, PayPrefix, PaymentDtl).
                    SQQry = SQQry & "'" & Val(TotalFPoint) & "','" & Val(TotalQty) & "','" & Val(TotalCommssn) & "','" & Val(NullStr) & "','" & Val(RecvAmt) & "','" & Val(RetToCustAmt) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim(Version) & "','" & Val(CashDiscPer) & "','" & Val(CashDiscAmount) & "','" & Trim(PayPrefix) & "','" & Trim(DelvPlace) & "','" & Trim(PaymentDtl) & "','" & Trim(MAC_Address) & "',"
                    ' From here on, the values come from the current grid line instead of the bill
                    ' header.
                    SQQry = SQQry & "'" & Trim(Tbl1_ProductId) & "','" & Trim(ProductNm) & "','" & Trim(Tbl1_BatchNo) & "','" & Trim(Tbl1_BarCode) & "','" & Val(Qty) & "','" & Val(MRP) & "','" & Val(DP) & "','" & Val(Rate) & "','" & Val(BV) & "','" & Val(BVAmount) & "','" & Val(CV) & "','" & Val(CVAmt) & "','" & Val(PV) & "','" & Val(PVAmt) & "','" & Val(RP) & "','" & Val(RPAmount) & "','" & Trim(ComboKit) & "','" & Trim(TaxType_) & "',"
                    SQQry = SQQry & "'" & Val(TaxPer) & "','" & Val(TaxAmt) & "','" & Val(DiscPercent) & "','" & Val(DiscAmt) & "','" & Val(NetAmt) & "','" & Trim(NullStr) & "','" & Trim(DispatchStatus) & "','" & Trim(NullStr) & "','" & Trim(NullStr) & "','" & Trim(ItemType) & "','" & Val(VDiscount) & "','" & Val(VDiscountValue) & "','" & Val(FPoint) & "','" & Val(FPointAmt) & "','" & Val(ProdCommssn) & "','" & Val(ProdCommssnAmt) & "','" & Val(DP1) & "','" & Val(OfferUID) & "','" & Trim(UCase(IsKit_)) & "','" & Trim(UCase(ProdType_)) & "','" & Val(CommssnRecvdPer) & "',"
                    SQQry = SQQry & "'" & Val(LblCommssnRecvdAmt.Text) & "','" & Trim(UCase(IsCommssnAsTDisc)) & "','" & Trim(UCase(CommssnOn)) & "','" & Val(VoucherAmt) & "','" & Val(CouponAmt) & "','" & Val(EPPAmt) & "'"
                    ' IsGSTR is written as "Y" or "N" from the checkbox. The address values are
                    ' non-empty only on the first written row.
                    SQQry = SQQry & ",'" & Trim(HSNCode) & "','" & Trim(UOM) & "','" & Val(CGSTPer) & "','" & Val(CGSTAmount) & "','" & Val(IGSTPer) & "','" & Val(IGSTAmount) & "','" & Val(TotalCGSTAmount) & "','" & Val(TotalIGSTAmount) & "','" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "','" & Val(TotalCashBackEarned) & "','" & Val(TotalCashBackUsed) & "','" & Trim(UCase(WalletTypeVal)) & "','" & IIf(ChkBxGenGSTR.Checked, "Y", "N") & "','" & Trim(BillAdrs_Cust) & "','" & Trim(BillAdrs_ShipTo) & "'"
                End If
            Next

            ' The pay-mode query comes first in the batch. A semicolon then separates it from the
            ' INSERT, and the combined text is passed to Add_SqlTransaction before it is sent.
            Sql = Gen_PayMode_Query(BillNo, SBillNo, InvoiceType)
            Sql &= ";INSERT INTO " & TblNm_XX & "(" & _
                       "IDType,FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy," & _
                       "FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName,FormNo," & _
                       "TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue," & _
                       "NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer" & _
                       ",Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo" & _
                       ",PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType,TotalDiscountAmt,VDiscountAmt" & _
                       ",ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward" & _
                       ",RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,DelvPlace" & _
                       ",PaymentDtl,UID,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,BVValue,CV,CVValue,PV" & _
                       ",PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo" & _
                       ",BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,DP1,OfferUID,IsKit" & _
                       ",ProdType,CommRecvdPer,CommRecvdAmt,IsCommssnAsTDisc,CommssnOn,VoucherAmt,CouponDiscAmt,EPPAmt,HSNCode,UOM" & _
                       ",CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,CashBackEarned,CashBackUsed,WalletType" & _
                       ",IsGSTR,BillToAdrs,ShipToAdrs" & _
                       ")"
            Sql &= SQQry

            Sql = Add_SqlTransaction(Sql)
            result = False
            ' If the run fails, result stays False. The SMS, print prompt and reset are then
            ' skipped, so the entered bill remains on screen for another attempt.
            Try
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
                MsgBox("Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
                result = True
            Catch ex As Exception
                MsgBox("Occurred Error While Generating Bill." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Bill Not Saved!!!")
                TxtRefNo.SelectAll()
                TxtRefNo.Focus()
            End Try
            If result = True Then
                ' The bill number is looked up by MAC_Address after saving, and it is used only in
                ' the SMS text.
                LastBillNo = Get_LastBillNo(MAC_Address, "", False)

                Try
                    ' SMS sending has its own Try, so an SMS failure never undoes the saved bill.
                    ' The print prompt and reset still run afterwards.
                    If ChkBxSMS.Checked = True Then

                        ' No SMS is sent when there is no bill number, no party name or a zero net
                        ' payable.
                        If Trim(LastBillNo) = "" Or Trim(TxtPartyName.Text) = "" Or Val(TxtNetPayable.Text) = 0 Then
                            'Do nothing.
                        Else
                            PinText = ""
                            ' Bill type "K" sends the pin-transfer wording. Other types send the
                            ' repurchase wording, which adds the BV part only when total BV is
                            ' above 0. For example, a BV of 12 appends " and BV 12".
                            If Trim(UCase(CmbBillType.SelectedValue)) = "K" Then
                                PinText = "Dear " & Trim(TxtPartyName.Text) & ", we have transferred pin against invoice no. " & Trim(LastBillNo) & " and invoice amount is Rs." & Val(TxtNetPayable.Text) & "/-."
                            Else
                                BVText = ""
                                If Val(TxtTotalBV.Text) > 0 Then BVText = " and BV " & Val(TxtTotalBV.Text) & ""
                                PinText = "Dear " & Trim(TxtPartyName.Text) & ", we have generated repurchase invoice of Rs." & Val(TxtNetPayable.Text) & "/-" & BVText & " against Invoice No. " & Trim(LastBillNo) & "."
                            End If
                            ' The mobile number goes through Val, so it is passed as a Double.
                            ' Leading zeros and anything after the leading digits are dropped.
                            Send_Trans_Sms_Code(Val(TxtMobileNo.Text), PinText)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Occurred Error While Sending SMS." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "SMS Not Sent!!!")
                End Try

                ' The print panel's visibility is set from the answer before Reset_Form runs.
                If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    PnlPrint.Visible = True
                Else
                    PnlPrint.Visible = False
                End If
                Reset_Form(True, False, True)
            End If
        Catch ex As Exception
            ' This catch covers failures outside the inner query Try, such as reading the grid or
            ' building the SQL text. In those cases no reset happens.
            MsgBox(ex.Message)
            TxtRefNo.SelectAll()
            TxtRefNo.Focus()
        End Try

    End Sub

End Class
