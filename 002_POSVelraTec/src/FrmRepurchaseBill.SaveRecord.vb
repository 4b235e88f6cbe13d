Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Saves the bill as one batch. Each grid product becomes one SELECT row that repeats every
    ''' bill-level value, and the rows are joined with UNION ALL into a single INSERT ... SELECT.
    ''' Coupon and wallet checks run first and can abort with nothing written. The pay-mode
    ''' statements are put in front of the insert and the batch is sent at once. After a successful
    ''' save, the SMS, print prompt and form reset follow.
    ''' </summary>
    Private Sub Save_Record()
        Sql = ""
        Dim TblNm As String = Sv_TblNm
        Dim PvTransfer As String = "N"
        Dim SelectStr As String = ""
        Dim CId As String = "", RevName As String = "", TypeCId As String = "", SupplierId As String = "", BlankStr As String = "", BillFor As String = "", RefId_ As String = "", RefName_ As String = "", CNm As String = "", RecvPanNo_ As String = "", CommIsPaid As String = ""
        ' Several String locals are given numbers, which VB converts to text, so "0" is what the
        ' SQL builders later read.
        Dim TotalVDiscount As String = 0
        Dim PayMode_Str As String = "", RefNo_ As String = "", RefAdd_ As String = "", MBillNo As String = 0, FCode As String = "", BTo As String = ""
        Dim ChqNo As String = "0", ChqDt As String = "", ChqAmt As String = "0", BankCd As String = "0", BankNm As String = ""
        Dim BillNo_ As String = "", DisplayBillNo_ As String = "", DelvPlace As String = "", PayDtl As String = ""
        Dim FRecvAmt As String = 0, FRetToCust As String = 0, CommSessId As String = "0", IsCommssnAsTDisc As String = "N", CommssnOn As String = "N"
        Dim VPAmt As String = 0, CouponAmt As String = 0, EPPAmt As String = 0, CBEarnAmt As String = 0, CBUseAmt As String = 0
        Dim HSNCode As String = "", ProdUOM As String = "", CurrCgstPer As String = "0", CurrCgstAmt As String = "0", CurrIgstPer As String = "0", CurrIgstAmt As String = "0"
        Dim FTotalCGSTAmt As String = "0", FTotalIGSTAmt As String = "0"

        ' The bill type code is stored in the BvTransfer column. It also decides whether the SMS
        ' quotes BV or PV.
        PvTransfer = Trim(UCase(CmbBillType.SelectedValue))
        '-------------------------------------------------------------------------
        If ChkBxChq.Checked = True Then
            ChqNo = Trim(TxtChqNo.Text)
            ChqDt = Format(DTPChq.Value, "dd-MMM-yyyy")
            ChqAmt = Val(TxtChqAmt.Text)
            BankNm = Trim(CmbChqBank.Text).Replace("'", "''")
            BankCd = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked = True Then
            ChqNo = Trim(TxtDDNo.Text)
            ChqDt = Format(DTPDD.Value, "dd-MMM-yyyy")
            ChqAmt = Val(TxtDDAmt.Text)
            BankNm = Trim(CmbDDBank.Text).Replace("'", "''")
            BankCd = Val(CmbDDBank.SelectedValue)
        Else
            ' With neither instrument, the date is left blank so that the server date fills it
            ' further down.
            ChqNo = ""
            ChqDt = ""
            ChqAmt = Val(0)
            BankNm = Trim("")
            BankCd = Val(0)
        End If
        '-------------------------------------------------------------------------
        If ChkBxUseCashBack.Checked = True And Val(TxtTotalAmount.Text) > 0 And Val(_CashBackEarnRatio) > 0 Then
            ' Earned cashback is a percentage of the total, rounded to two places. For example, a
            ' total of 1500 at ratio 2 gives 30.00. It is only computed when the box is ticked and
            ' both values are positive.
            CBEarnAmt = Math.Round(Val(TxtTotalAmount.Text) * Val(_CashBackEarnRatio) / 100, 2)
        End If
        '-------------------------------------------------------------------------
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
        '-------------------------------------------------------------------------
        Dim CTyp As String
        ' CTyp is the first value of each row, so it lands in IDType: "C" for a preferred customer
        ' and "D" otherwise.
        If IsPreferCustomer = True Then
            CTyp = "C"
        Else
            CTyp = "D"
        End If
        '-------------------------------------------------------------------------
        Generate_PayModeString()
        PayMode_Str = Me.PayMode_Str
        PayDtl = Me.PaymentDetail_Str
        RefNo_ = Trim(BlankStr)
        RefAdd_ = Me.PayMode_Prefix
        ' The commission percentage is recorded only when a received commission amount is shown.
        ' Otherwise it stays "0".
        If Val(LblCommssnRecvdAmt.Text) > 0 Then
            CommSessId = Val(Commssn_RecvdOnSalePer)
        End If
        ' This text is concatenated without quotes, so the server evaluates GetDate() itself.
        ' Positionally it fills LRDate.
        Dim GetDateStr As String = "GetDate()"
        If ChqDt = "" Then
            ChqDt = Format(Get_ServerDate, "dd-MMM-yyyy")
        End If
        ' Both constants travel positionally: "R" lands in IsReceive and "F" in IsCredit.
        Dim CommPayMode As String = "R"

        Dim VType_ As String = Trim(UCase(CmbInvoiceType.SelectedValue))
        CommIsPaid = "F"

        ' Text from the reference box is stored in the RefNo column. The remarks text goes to
        ' Remarks.
        Dim BillBy_ As String = Trim(TxtRefNo.Text).Replace("'", "''")
        BillFor = Trim(TxtRemarks.Text).Replace("'", "''")

        RefId_ = Val(BlankStr)
        RefName_ = Trim(BlankStr)
        DelvPlace = Trim(TxtDelvPlace.Text).Replace("'", "''")
        ' By position in the row, the party code lands in the FCode column and the party name in
        ' PartyName. The constant "RB" lands in BillFor.
        CNm = Trim(TxtPartyCode.Text).Replace("'", "''")
        RecvPanNo_ = Trim(TxtPartyName.Text).Replace("'", "''")
        FCode = "RB"

        ' The form number is written to FormNo. Its text box is also the account passed to every
        ' wallet balance check below.
        MBillNo = Val(TxtFormNo.Text)
        Dim MainTblNm As String = "TrnBillMain"

        Dim WhereStr As String = ""
        ' The middle part of the bill number is "BOS", or "TI" when the allowed invoice type is
        ' "V". For the one prefix tested here, a "V" type numbers without an invoice type filter.
        ' In every other case the count is restricted to the allowed invoice type.
        Dim CommssnType As String = "BOS"
        If Disp_FYPrefix = "17-18/" Then
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then
                CommssnType = "TI"
            Else
                WhereStr = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
            End If
        Else
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then
                CommssnType = "TI"
            End If
            WhereStr = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
        End If

        ' This is SQL text, not a value: the server works out the next number when the batch runs.
        ' Its format is CompPrefix/SoldBy/type/prefix followed by max+1, e.g. "AB/S1/BOS/X/" with
        ' a highest SBillNo of 41 gives "AB/S1/BOS/X/42". With no earlier bills it starts at 1.
        DisplayBillNo_ = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(CommssnType) & "/" & Trim(Disp_FYPrefix) & "'+ Cast((Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & MainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & WhereStr & ") as Varchar))"
        ' This is the numeric twin of the display number, counted over the same SoldBy, session
        ' and filter.
        BillNo_ = "(Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & MainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & WhereStr & ")"
        ' Without GSTR the user-facing number columns simply repeat the main sequence.
        Dim SBillNo As String = DisplayBillNo_, UserBillNo_ As String = BillNo_

        ' GSTR bills keep a separate counter over UserSBillNo among IsGSTR='Y' rows, ignoring
        ' invoice type. Their display text carries a dot after the type, e.g. "AB/S1/BOS./X/5".
        If ChkBxGenGSTR.Checked = True Then
            WhereStr = " AND IsGSTR='Y'"
            SBillNo = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(CommssnType) & Trim(".") & "/" & Trim(Disp_FYPrefix) & "'+ Cast((Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " & MainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & WhereStr & ") as Varchar))"
            UserBillNo_ = "(Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " & MainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & WhereStr & ")"
        End If

        ' A blank or zero group id becomes -1 before the prefix lookup.
        If Val(TxtPartyGroupId.Text) = 0 Then
            SupplierId = "-1"
        Else
            SupplierId = Val(TxtPartyGroupId.Text)
        End If
        Dim RevId As String = Val(LoginGroupId)

        ' This reads the group's Prefix from M_GroupMaster. The result fills both the CType and
        ' FType columns of every row.
        TypeCId = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(SupplierId) & "", "", "Prefix", "-1")
        '--------------------------
        If TxtPartyName.Visible = False Then
            CId = Trim(SoldBy)
            RevName = Trim(SoldBy_Name)
        Else
            CId = Trim(TxtPartyCode.Text)
            RevName = Trim(TxtPartyName.Text)
        End If
        '-----------------------------------------------------
        Try
            Dim FTotalBV As String = "0", FTotalCV As String = "0", FTotalPV As String = "0", FTotalRP As String = "0", FTotalCommssn As String = "0", FTotalQty As String = "0"
            Dim FTotalAmount As String = "0", FTotalTaxAmt As String = "0", FRndOff As String = "0", FTotalBVApplicableDP As String = "0", FCashDiscPer As String = "0", FCashDiscAmt As String = "0", FNetPayable As String = "0", FLBalToRepurchaseAmt As String = "0"
            Dim IsReturnApplicable As String = "N", TotalFPoint As String = "0", ProdDP1 As String = "0", IsVoucherProd As String = "N", ProdItemType As String = "N"
            Dim FTaxAmt As String = "0", FTotalTDiscAmt As String = "0"
            Dim FInvoiceType As String = "N"

            ' The product type combo feeds ItemType. FInvoiceType is then fixed to "E", which is
            ' written to WalletType.
            FInvoiceType = Trim(CmbProductType.SelectedValue)
            ProdItemType = Trim(FInvoiceType)
            FInvoiceType = "E"

            FTaxAmt = Val(TxtTotalTaxAmt.Text)
            FTotalTDiscAmt = Val(TxtTradeDisc.Text)

            FTotalBV = Val(TxtTotalBV.Text)
            FTotalCV = Val(TxtTotalCV.Text)
            FTotalPV = Val(TxtTotalPV.Text)
            FTotalRP = Val(TxtTotalRP.Text)
            FTotalCommssn = Val(TxtTotalCommssn.Text)
            FTotalQty = Val(TxtTotalQty.Text)
            FTotalAmount = Val(TxtAmount.Text)
            FTotalTaxAmt = Val(TxtTotalTaxAmt.Text)
            FRndOff = Val(TxtRndOff.Text)
            FTotalBVApplicableDP = Val(TxtTotalAmount.Text)
            FCashDiscPer = Val(TxtCashDiscPer.Text)
            FCashDiscAmt = Val(TxtCashDiscAmt.Text)
            FNetPayable = Val(TxtNetPayable.Text)
            TotalFPoint = Val(TxtTotalFPoint.Text)
            TotalVDiscount = Val(TxtTotalVDiscount.Text)
            ' The two discounts are added as numbers, then stored as text. For example, trade 50
            ' plus cash 20 gives "70" for TotalDiscountAmt.
            Dim TotalTDisc As String = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            FRecvAmt = Val(TxtRecvAmt.Text)
            FRetToCust = Val(LblRetToCust.Text)
            FLBalToRepurchaseAmt = Val(TxtWalletAmt.Text)
            VPAmt = Val(TxtVoucherAmt.Text)
            CouponAmt = Val(TxtCouponAmt.Text)
            EPPAmt = Val(TxtEPPAmt.Text)
            CBUseAmt = Val(TxtCBAmt.Text)
            FTotalCGSTAmt = Val(TxtTotalCGSTAmt.Text)
            FTotalIGSTAmt = Val(TxtTotalIGSTAmt.Text)

            ' Grid rows from 1 to Rows-1 are read. A row with a blank product id is skipped and
            ' adds nothing to the insert.
            For i = 1 To GridData.Rows - 1
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then
                    Dim ProdId_ As String = "", ProdNm_ As String = "", ProdRate_ As String = "0", ProdMRP_ As String = "0", ProdDP_ As String = "0"
                    Dim ProductBarcode_ As String = "", ProdBatchNo_ As String = "", ProdQty_ As String = "0"
                    Dim ProdDiscPer_ As String = "0", ProdDiscAmt_ As String = "0", ProdDiscVal_ As String = "0", ProdNetAmt_ As String = "0", ProdExtraAmt_ As String = "0"
                    Dim ProdBTaxPer_ As String = "", ProdBTaxAmt_ As String = "0", ProdBvTax_ As String = "0", ProdTaxOnTax_ As String = "0"
                    Dim ProdBV_ As String = "0", ProdCV_ As String = "0", ProdPV_ As String = "0", ProdRP_ As String = "0"
                    Dim ProdBVValue_ As String = "0", ProdCVValue_ As String = "0", ProdPVValue_ As String = "0", ProdRPValue_ As String = "0"
                    Dim PCommssn_ As String = "0", PCommssnAmt_ As String = "0"
                    ' TaxType_, IsKit_ and ProdType_ are form-level fields, not locals. After the
                    ' loop they hold the last saved row's values, and Check_CurrentStock reads
                    ' ProdType_.
                    TaxType_ = ""
                    Dim ProdFPoint_ As String = "0", ProdVDisc_ As String = "0", ProdVDiscValue_ As String = "0"
                    ProdDP1 = "0"
                    Dim ProdFPointValue_ As String, OneClickTrnId_ As String, OfferUID As String

                    ProdId_ = Trim(GridData.Cell(i, ClmNo_ProdId).Text).Replace("'", "''")
                    ProdNm_ = Trim(GridData.Cell(i, 2).Text).Replace("'", "''")
                    ' Trim on a DoubleValue turns the number into text. Numeric cells are later
                    ' passed through Val again when written.
                    ProdMRP_ = Trim(GridData.Cell(i, 3).DoubleValue)
                    ProdDP_ = Trim(GridData.Cell(i, 4).DoubleValue)
                    ProdRate_ = Trim(GridData.Cell(i, 5).DoubleValue)
                    ProdBatchNo_ = Trim(GridData.Cell(i, ClmNo_BatchNo).Text).Replace("'", "''")
                    ProductBarcode_ = Trim(GridData.Cell(i, 7).Text).Replace("'", "''")
                    ProdBV_ = Trim(GridData.Cell(i, 8).DoubleValue)
                    ProdCV_ = Trim(GridData.Cell(i, 9).DoubleValue)
                    ProdPV_ = Trim(GridData.Cell(i, 10).DoubleValue)
                    ProdRP_ = Trim(GridData.Cell(i, 11).DoubleValue)
                    ProdFPoint_ = Trim(GridData.Cell(i, 12).DoubleValue)
                    ProdQty_ = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    ProdBVValue_ = Trim(GridData.Cell(i, 14).DoubleValue)
                    ProdCVValue_ = Trim(GridData.Cell(i, 15).DoubleValue)
                    ProdPVValue_ = Trim(GridData.Cell(i, 16).DoubleValue)
                    ProdRPValue_ = Trim(GridData.Cell(i, 17).DoubleValue)
                    ProdFPointValue_ = Trim(GridData.Cell(i, 18).DoubleValue)
                    ProdVDisc_ = Trim(GridData.Cell(i, 19).DoubleValue)
                    ProdVDiscValue_ = Trim(GridData.Cell(i, 20).DoubleValue)
                    ProdDiscPer_ = Trim(GridData.Cell(i, 21).DoubleValue)
                    ProdDiscAmt_ = Trim(GridData.Cell(i, 22).DoubleValue)
                    PCommssn_ = Trim(GridData.Cell(i, 23).DoubleValue)
                    PCommssnAmt_ = Trim(GridData.Cell(i, 24).DoubleValue)
                    ProdNetAmt_ = Trim(GridData.Cell(i, 25).DoubleValue)
                    ProdExtraAmt_ = Trim(GridData.Cell(i, 26).DoubleValue)
                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text)).Replace("'", "''")
                    ProdBTaxPer_ = Trim(GridData.Cell(i, 28).DoubleValue)
                    ProdBTaxAmt_ = Trim(GridData.Cell(i, 29).DoubleValue)
                    OneClickTrnId_ = Trim(GridData.Cell(i, 30).DoubleValue)
                    ProdDP1 = Trim(GridData.Cell(i, 31).DoubleValue)
                    ProdDiscVal_ = Val(ProdDiscAmt_)
                    OfferUID = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)
                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text)).Replace("'", "''")
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text)).Replace("'", "''")
                    ' The kit flag is also written to IsKitBV.
                    IsVoucherProd = IsKit_
                    IsCommssnAsTDisc = Trim(UCase(GridData.Cell(i, ClmNo_IsCommssnAsTDisc).Text)).Replace("'", "''")
                    CommssnOn = Trim(UCase(GridData.Cell(i, ClmNo_CommssnOn).Text)).Replace("'", "''")
                    HSNCode = Trim(GridData.Cell(i, ClmNo_HSNCode).Text).Replace("'", "''")
                    ProdUOM = Trim(GridData.Cell(i, ClmNo_UOM).Text).Replace("'", "''")
                    CurrCgstPer = Trim(GridData.Cell(i, ClmNo_CGST).DoubleValue)
                    CurrCgstAmt = Trim(GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue)
                    CurrIgstPer = Trim(GridData.Cell(i, ClmNo_IGST).DoubleValue)
                    CurrIgstAmt = Trim(GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue)

                    '------------------------------------------------
                    If SelectStr <> "" Then
                        SelectStr = SelectStr & " UNION ALL "
                    End If

                    ' The GST pair comes first. The numeric value lands in UserSBillNo and the
                    ' display text in UserBillNo, mirroring SBillNo and BillNo that follow.
                    Dim ProdGSTStr As String = "" & Trim(UserBillNo_) & "," & Trim(SBillNo) & ""

                    ' Values are matched to the column list only by position. Adding or moving a
                    ' column means changing both places in the same order, or the server rejects
                    ' the count or stores values in the wrong columns.
                    SelectStr = SelectStr & "SELECT '" & Trim(UCase(CTyp)) & "'," & Val(FSessId) & "," & Val(SessId) & "," & ProdGSTStr & "," & Trim(BillNo_) & "," & Trim(DisplayBillNo_) & ",'" & Trim(BillBy_) & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(TypeCId) & "','" & Trim(SoldBy) & "','" & Trim(SoldBy) & "','" & Trim(TypeCId) & "','" & Trim(CNm) & "','" & Trim(RecvPanNo_) & "','" & Val(RevId) & "','" & If(ChqNo = "", "0", Trim(ChqNo).Replace("'", "''")) & "','" & Trim(ChqDt) & "','" & Val(ChqAmt) & "','" & Trim(BankCd) & "','" & Trim(BankNm) & "','" & Val(MBillNo) & "',"
                    ' The wallet amount lands in CardAmount, IsReturnApplicable in DispatchStatus,
                    ' and the blank placeholders in LR, TransporterName and DispatchTo.
                    SelectStr = SelectStr & "'" & Val(FTaxAmt) & "','" & Val(BlankStr) & "','" & Val(FTotalTDiscAmt) & "','" & Val(BlankStr) & "','" & Val(FTotalBV) & "','" & Val(FTotalCV) & "','" & Val(FTotalPV) & "','" & Val(FTotalRP) & "','" & Val(FNetPayable) & "','" & Val(FTotalAmount) & "','" & Val(FRndOff) & "','" & Val(FLBalToRepurchaseAmt) & "','" & Trim(PayMode_Str) & "','" & Trim(UCase(PvTransfer)) & "','" & Trim(BillFor) & "','" & Trim(IsReturnApplicable) & "','" & Val(BlankStr) & "'," & Trim(GetDateStr) & ",'" & Trim(BlankStr) & "','" & Trim(BlankStr) & "',"
                    SelectStr = SelectStr & "'" & Trim(BlankStr) & "','" & Val(BlankStr) & "','" & Trim(BlankStr) & "','" & Trim(BlankStr) & "','" & Val(RefId_) & "','" & Trim(RefName_) & "','" & Trim(RefNo_) & "','" & Val(BlankStr) & "','" & Trim(UCase(BTo)) & "','" & Val(PSessId) & "','" & Trim(FCode) & "','" & Trim(BlankStr) & "','" & Trim(CommPayMode) & "','" & Trim(CommIsPaid) & "','" & Trim(VType_) & "','" & Val(TotalTDisc) & "','" & Val(TotalVDiscount) & "','" & Val(BlankStr) & "','" & Trim(BlankStr) & "','" & Val(BlankStr) & "','" & Trim(BlankStr) & "',"
                    SelectStr = SelectStr & "'" & Val(TotalFPoint) & "','" & Val(FTotalQty) & "','" & Val(FTotalCommssn) & "','" & Val(BlankStr) & "','" & Val(FRecvAmt) & "','" & Val(FRetToCust) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Val(FCashDiscPer) & "','" & Val(FCashDiscAmt) & "','" & Trim(RefAdd_) & "','" & Trim(DelvPlace) & "','" & Trim(PayDtl) & "','" & Trim(MAC_Address) & "',"
                    SelectStr = SelectStr & "'" & Trim(ProdId_) & "','" & Trim(ProdNm_) & "','" & Trim(ProdBatchNo_) & "','" & Trim(ProductBarcode_) & "','" & Val(ProdQty_) & "','" & Val(ProdMRP_) & "','" & Val(ProdDP_) & "','" & Val(ProdRate_) & "','" & Val(ProdBV_) & "','" & Val(ProdBVValue_) & "','" & Val(ProdCV_) & "','" & Val(ProdCVValue_) & "','" & Val(ProdPV_) & "','" & Val(ProdPVValue_) & "','" & Val(ProdRP_) & "','" & Val(ProdRPValue_) & "','" & Trim(IsVoucherProd) & "','" & Trim(TaxType_) & "',"
                    SelectStr = SelectStr & "'" & Val(ProdBTaxPer_) & "','" & Val(ProdBTaxAmt_) & "','" & Val(ProdDiscPer_) & "','" & Val(ProdDiscAmt_) & "','" & Val(ProdNetAmt_) & "','" & Trim(BlankStr) & "','" & Trim(IsReturnApplicable) & "','" & Trim(BlankStr) & "','" & Trim(BlankStr) & "','" & Trim(ProdItemType) & "','" & Val(ProdVDisc_) & "','" & Val(ProdVDiscValue_) & "','" & Val(ProdFPoint_) & "','" & Val(ProdFPointValue_) & "','" & Val(PCommssn_) & "','" & Val(PCommssnAmt_) & "','" & Val(ProdDP1) & "','" & Val(OfferUID) & "','" & Trim(UCase(IsKit_)) & "','" & Trim(UCase(ProdType_)) & "','" & Val(CommSessId) & "',"
                    SelectStr = SelectStr & "'" & Val(LblCommssnRecvdAmt.Text) & "','" & Trim(UCase(IsCommssnAsTDisc)) & "','" & Trim(UCase(CommssnOn)) & "','" & Val(VPAmt) & "','" & Val(CouponAmt) & "','" & Val(EPPAmt) & "'"
                    ' The FP voucher amount is the only value appended without quotes, so it is
                    ' sent as a number.
                    SelectStr = SelectStr & ",'" & Trim(HSNCode) & "','" & Trim(ProdUOM) & "','" & Val(CurrCgstPer) & "','" & Val(CurrCgstAmt) & "','" & Val(CurrIgstPer) & "','" & Val(CurrIgstAmt) & "','" & Val(FTotalCGSTAmt) & "','" & Val(FTotalIGSTAmt) & "','" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "','" & Val(CBEarnAmt) & "','" & Val(CBUseAmt) & "','" & Trim(UCase(FInvoiceType)) & "','" & IIf(ChkBxGenGSTR.Checked = True, "Y", "N") & "'," & Val(TxtFPVoucherAmt.Text)
                End If
            Next

            ' The voucher ("V"), wallet ("W") and FP voucher ("P") balances are checked only after
            ' the rows are built but before anything runs. Any failure leaves the Try with nothing
            ' saved and the form intact, with focus on the remarks box.
            If Val(TxtVoucherAmt.Text) > 0 Then
                If Get_WalletBalance(Val(TxtFormNo.Text), "V", Val(TxtVoucherAmt.Text)) = False Then
                    TxtRemarks.SelectAll()
                    TxtRemarks.Focus()
                    Exit Try
                End If
            End If

            If Val(TxtWalletAmt.Text) > 0 Then
                If Get_WalletBalance(Val(TxtFormNo.Text), "W", Val(TxtWalletAmt.Text)) = False Then
                    TxtRemarks.SelectAll()
                    TxtRemarks.Focus()
                    Exit Try
                End If
            End If

            If Val(TxtFPVoucherAmt.Text) > 0 Then
                If Get_WalletBalance(Val(TxtFormNo.Text), "P", Val(TxtFPVoucherAmt.Text)) = False Then
                    TxtRemarks.SelectAll()
                    TxtRemarks.Focus()
                    Exit Try
                End If
            End If

            ' The pay-mode builder receives the same bill number subqueries, so its statements
            ' number themselves the same way as the insert. The statements are separated with ";".
            Sql = Gen_PayMode_Query(DisplayBillNo_, BillNo_, VType_)
            Sql = Sql & ";" & _
            "INSERT INTO " & TblNm & "(IDType,FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName,FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue," & _
            "NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer,Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType," & _
            "TotalDiscountAmt,VDiscountAmt,ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward,RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,DelvPlace,PaymentDtl,UID,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate," & _
            "BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo,BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,DP1,OfferUID,IsKit,ProdType,CommRecvdPer,CommRecvdAmt," & _
            "IsCommssnAsTDisc,CommssnOn,VoucherAmt,CouponDiscAmt,EPPAmt,HSNCode,UOM,CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,CashBackEarned,CashBackUsed,WalletType,IsGSTR,FPVoucherAmt)"
            Sql = Sql & SelectStr
            ' The whole batch, pay-mode statements and insert together, passes through
            ' Add_SqlTransaction and is sent in one call.
            Sql = Add_SqlTransaction(Sql)
            Dim Is_Generated As Boolean = False
            ' A failed save only reports the error and keeps the entries on screen so the bill can
            ' be retried. The form is not reset here.
            Try
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
                MsgBox("Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
                Is_Generated = True
            Catch ex As Exception
                MsgBox("Occurred Error While Generating Bill." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Bill Not Saved!!!")
                TxtRefNo.SelectAll()
                TxtRefNo.Focus()
            End Try
            If Is_Generated = True Then
                Dim Last_BillNo As String
                ' The saved bill's number is read back by this machine's MAC address for use in
                ' the SMS.
                Last_BillNo = Get_LastBillNo(MAC_Address, "", False)
                Try
                    If ChkBxSMS.Checked = True Then
                        ' The SMS is skipped when no bill number comes back, the party name is
                        ' blank, or the net payable is zero.
                        If Trim(Last_BillNo) = "" Or Trim(TxtPartyName.Text) = "" Or Val(TxtNetPayable.Text) = 0 Then
                            Exit Try
                        End If
                        Dim KitName_Str As String = "", BV_Str As Double = Val(TxtTotalBV.Text)

                        ' For bill type "P", the message quotes the PV total instead of BV.
                        If Trim(UCase(CmbBillType.SelectedValue)) = "P" Then
                            BV_Str = Val(TxtTotalPV.Text)
                        End If
                        KitName_Str = "Dear Customer, your order has placed successfully with order Id:- " & Trim(Last_BillNo) & " and " & Val(BV_Str) & " BV/PV .For more info plz call us 01234567890, www.shop.example"

                        ' The mobile number passes through Val, so it is sent as a number.
                        Send_Trans_Sms_Code(Val(TxtMobileNo.Text), KitName_Str)
                    End If
                Catch ex As Exception
                    ' An SMS failure happens after the bill is saved and only shows a message.
                    MsgBox("Occurred Error While Sending SMS." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "SMS Not Sent!!!")
                End Try
                ' Either answer is followed by the reset. Printing relies on the panel being left
                ' visible.
                If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    PnlPrint.Visible = True
                Else
                    PnlPrint.Visible = False
                End If
                Reset_Form(True, False, True)
            End If
        Catch ex As Exception
            ' Any other error, including one while building the SQL, shows its message and resets
            ' the form, discarding the entered bill.
            MsgBox(ex.Message)
            Reset_Form(True, False, True)
            TxtRefNo.SelectAll()
            TxtRefNo.Focus()
        End Try
    End Sub
End Class
