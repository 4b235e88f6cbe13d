Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports POS_VelraTec.CLS
Imports POS_VelraTec.ModuleFun
Imports Microsoft.Office.Interop

Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Saves the whole bill as one SQL batch. The batch starts with the pay-mode statements from
    ''' Gen_PayMode_Query. It then has one INSERT into Sv_TblNm that takes one SELECT per filled
    ''' grid line, joined with UNION ALL. The batch is passed through Add_SqlTransaction and sent
    ''' with MyWs.FireQuery. Only after that call returns does the method offer SMS and printing and
    ''' then reset the form. A failed save keeps the form as it is, so the user can correct it and
    ''' save again.
    ''' </summary>
    Private Sub Save_Record()
        Dim CFYear As Integer
        Sql = ""
        Dim Tbl_NmBillMast As String = Sv_TblNm
        Dim CType_Chk As String = "N"
        Dim ExeStr As String = ""
        Dim SoldToCode As String = ""
        Dim SoldToName As String = ""
        Dim PayPrefix As String = ""
        Dim TransferCode As String = ""
        Dim RatePerKGABCD As String = ""
        Dim Remarks As String = ""
        Dim CommRecvdPer As String = ""
        Dim DlyPlace As String = ""
        Dim PartyCode As String = ""
        Dim PartyName_ As String = ""
        Dim CreditType As String = ""
        Dim TotalDisc As String = 0
        Dim MultiPayMode_S As String = ""
        Dim Act_PTypeQry As String = ""
        Dim FDCode As String = ""
        Dim ChqNo As String = "0"
        Dim ChqDate As String = ""
        Dim ChqAmount As String = "0"
        Dim ChqBankCode As String = "0"
        Dim ChqBankName As String = ""
        Dim UniqueSBillNo As String = ""
        Dim SBillNo As String = ""
        Dim STNFormNo As String = ""
        Dim UserBillNo_ As String = 0
        Dim BillNo As String = ""
        Dim CommssnRecvdPer As String = "0"
        Dim HSNCode As String = ""
        Dim UOM As String = ""
        Dim CGSTRate_ As String = "0"
        Dim CGSTAmt_ As String = "0"
        Dim IGSTRate_ As String = "0"
        Dim IGSTAmt_ As String = "0"
        Dim TotalCGSTAmt As String = "0"
        Dim TotalIGSTAmt As String = "0"

        ' The bill type is upper-cased and its quotes are doubled. It ends up in the BvTransfer
        ' column, not in CType.
        CType_Chk = Trim(UCase(CmbBillType.SelectedValue)).Replace("'", "''")

        ' A cheque wins over a DD when both boxes are ticked. With neither ticked, the number and
        ' bank are blank and the amounts are 0. The empty date is swapped for the GetDate() marker
        ' further down.
        If ChkBxChq.Checked Then
            ChqNo = Trim(TxtChqNo.Text)
            ChqDate = Format(Me.DTPChq.Value, "dd-MMM-yyyy")
            ChqAmount = Val(TxtChqAmt.Text)
            ChqBankName = Trim(CmbChqBank.Text).Replace("'", "''")
            ChqBankCode = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked Then
            ChqNo = Trim(TxtDDNo.Text)
            ChqDate = Format(Me.DTPDD.Value, "dd-MMM-yyyy")
            ChqAmount = Val(TxtDDAmt.Text)
            ChqBankName = Trim(CmbDDBank.Text).Replace("'", "''")
            ChqBankCode = Val(CmbDDBank.SelectedValue)
        Else
            ChqNo = ""
            ChqDate = ""
            ChqAmount = Val(0)
            ChqBankName = Trim("")
            ChqBankCode = Val(0)
        End If

        CFYear = CFYear
        ' The financial year comes from CmbYear.AccessibleDescription only when that parses to a
        ' positive number. Otherwise CFYear keeps the Integer default 0, and 0 is written to
        ' FSessId.
        If Val(CmbYear.AccessibleDescription) > 0 Then
            CFYear = Val(CmbYear.AccessibleDescription)
        End If

        STNFormNo = Trim(TxtFormSTN.Text).Replace("'", "''")

        ' PayMode_Str, PaymentDetail_Str and PayMode_Prefix are read only after this call. Any
        ' update it makes to them is therefore the one that gets stored.
        Generate_PayModeString()

        MultiPayMode_S = PayMode_Str
        Act_PTypeQry = PaymentDetail_Str
        FDCode = PayMode_Prefix

        ' The commission-received percentage is recorded only when a positive received amount is
        ' shown. Otherwise the string "0" goes out.
        If Val(LblCommssnRecvdAmt.Text) > 0 Then
            CommssnRecvdPer = Val(Commssn_RecvdOnSalePer)
        End If

        ' "GetDate()" does two jobs. It marks a missing cheque date, which the SELECT later
        ' replaces with the formatted server date. It is also written unquoted into the LRDate
        ' position, so SQL Server fills that column itself.
        Dim PType_Qry As String = "GetDate()"
        If ChqDate = "" Then
            ChqDate = PType_Qry
        End If

        ' These fixed flags land by position in IsReceive ("N") and IsCredit ("F"). The column
        ' names differ from the variable names.
        Dim IsCommssnAsTDisc As String = "N"

        Dim InvoiceType As String = Trim(UCase(CmbInvoiceType.SelectedValue))

        CreditType = "F"
        Dim IsBVTrns As String = "N"
        Dim RefNo As String = Trim(Me.TxtRefNo.Text).Replace("'", "''")
        Remarks = Trim(Me.TxtRemarks.Text).Replace("'", "''")
        ' RatePerKGABCD is never assigned, so Val of it gives 0. Every position below that uses it
        ' writes either '0' or an empty string.
        CommRecvdPer = Val(RatePerKGABCD)
        DlyPlace = Trim(Me.TxtDelvPlace.Text).Replace("'", "''")
        PartyCode = Trim(Me.TxtPartyCode.Text).Replace("'", "''")
        PartyName_ = Trim(Me.TxtPartyName.Text).Replace("'", "''")

        ' The delivery place is stored twice: DlyPlace goes to RefName and TrnsCode goes to
        ' DelvPlace.
        Dim TrnsCode As String = ""
        TrnsCode = Trim(Me.TxtDelvPlace.Text).Replace("'", "''")

        Dim TblNm_SM As String = Sv_TblNm

        Dim Cond_Str As String = ""

        Dim DPrefix As String = "BOS"
        If Disp_FYPrefix = "17-18/" Then
            If Trim(UCase(InvoiceType)) = "V" Then
                DPrefix = "TI"
            Else
                Cond_Str = " AND InvoiceType='" & Trim(UCase(InvoiceType)) & "'"
            End If
        Else
            If Trim(UCase(InvoiceType)) = "V" Then
                DPrefix = "TI"
            End If
            Cond_Str = " AND InvoiceType='" & Trim(UCase(InvoiceType)) & "'"
        End If

        ' The next serial is computed by the server, not by the form. It is MAX+1, or 1 when the
        ' table has no rows. For example, a highest stored SBillNo of 41 gives 42. All SELECTs of
        ' the UNION ALL sit inside one INSERT statement and read the table as it was before that
        ' statement. So every line of one bill gets the same number.
        UniqueSBillNo = "(SELECT Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End FROM " & TblNm_SM & ")"

        SBillNo = UniqueSBillNo

        ' The typed bill number is quoted as a text literal. The number kept in
        ' TxtBillNo.AccessibleDescription goes through Val, so empty or non-numeric text becomes
        ' 0.
        BillNo = "'" & Trim(TxtBillNo.Text).Replace("'", "''") & "'"
        UserBillNo_ = Val(TxtBillNo.AccessibleDescription)
        ' An empty or zero party group id becomes -1. That value is used both for the group lookup
        ' and for the prefix query.
        If Val(TxtPartyGroupId.Text) = 0 Then
            TransferCode = "-1"
        Else
            TransferCode = Val(TxtPartyGroupId.Text)
        End If

        Dim ssessId_ As String = Val(LoginGroupId)
        ' The Prefix column of M_GroupMaster for that group is read here. It is written to both
        ' the CType and FType positions.
        PayPrefix = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(TransferCode) & "", "", "Prefix", "-1")

        If TxtPartyName.Visible = False Then
            SoldToCode = Trim(SoldBy)
            SoldToName = Trim(SoldBy_Name)
        Else
            SoldToCode = Trim(TxtPartyCode.Text)
            SoldToName = Trim(TxtPartyName.Text)
        End If

        Try

            Dim TotalBV As String = "0"
            Dim TotalCV As String = "0"
            Dim TotalPV As String = "0"
            Dim TotalRP As String = "0"
            Dim TotalCommssn As String = "0"
            Dim TotalQty As String = "0"
            Dim TotalCrdAmount As String = "0"
            Dim TaxAmount As String = "0"
            Dim RndOffAmt As String = "0"
            Dim TotalAmount As String = "0"
            Dim CashDiscPer As String = "0"
            Dim CashDiscAmt As String = "0"
            Dim NetPayable As String = "0"
            Dim TotalPayableAmt As String = "0"
            Dim DispatchStatus As String = "N"
            Dim TotalFPoint As String = "0"
            Dim IsKitBV As String = "N"
            Dim BillAs_ As String = "N"
            Dim TotalTaxAmt As String = "0"
            Dim TotalSTaxAmt As String = "0"
            Dim PSerial_ As String = "N"
            Dim IsGen_NegSBill As String = "N"
            Dim IsGSTR As String = "N"

            ' The product-type value is stored twice: as IsGSTR in the WalletType position and as
            ' BillAs_ in ItemType.
            IsGSTR = Trim(CmbProductType.SelectedValue).Replace("'", "''")
            BillAs_ = Trim(IsGSTR)

            ' Val reads digits up to the first character it cannot parse. For example, "12.5x"
            ' gives 12.5 and "" gives 0. The Double result is then stored as text.
            Dim RecvAmt As String = Val(TxtRecvAmt.Text)
            Dim RetToCustAmt As String = Val(LblRetToCust.Text)

            TotalTaxAmt = Val(TxtTotalTaxAmt.Text)
            ' The trade-discount box feeds the TotalDiscount column through TotalSTaxAmt. It also
            ' feeds TotalDiscAmt below.
            TotalSTaxAmt = Val(TxtTradeDisc.Text)
            TotalBV = Val(TxtTotalBV.Text)
            TotalCV = Val(TxtTotalCV.Text)
            TotalPV = Val(TxtTotalPV.Text)
            TotalRP = Val(TxtTotalRP.Text)
            TotalCommssn = Val(TxtTotalCommssn.Text)
            TotalQty = Val(TxtTotalQty.Text)
            TotalCrdAmount = Val(TxtAmount.Text)

            TaxAmount = Val(TxtTotalTaxAmt.Text)
            RndOffAmt = Val(TxtRndOff.Text)
            TotalAmount = Val(TxtTotalAmount.Text)
            CashDiscPer = Val(TxtCashDiscPer.Text)
            CashDiscAmt = Val(TxtCashDiscAmt.Text)
            NetPayable = Val(TxtNetPayable.Text)
            TotalFPoint = Val(TxtTotalFPoint.Text)

            TotalDisc = Val(TxtTotalVDiscount.Text)
            ' Trade and cash discount are added as numbers, not joined as text. For example, 40
            ' and 62 give 102, which goes to TotalDiscountAmt.
            Dim TotalDiscAmt As String = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            ' The wallet amount is written to the CardAmount column.
            TotalPayableAmt = Val(TxtWalletAmt.Text)

            TotalCGSTAmt = Val(TxtTotalCGSTAmt.Text)
            TotalIGSTAmt = Val(TxtTotalIGSTAmt.Text)

            Dim BillToAdrs_ As String = ""
            Dim ShipToAdrs_ As String = ""

            Dim RowCnt As Integer = 0
            ' Row 0 is skipped and the loop starts at row 1. Rows with a blank product id are
            ' ignored. If no row has a product, ExeStr stays empty and the INSERT is left with a
            ' column list and no rows to select.
            For i = 1 To GridData.Rows - 1
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then
                    Dim TProduct As String = ""
                    Dim TProductName As String = ""
                    Dim TSRate As String = "0"
                    Dim TMRP As String = "0"
                    Dim TSDP As String = "0"
                    Dim TBarcode As String = ""
                    Dim TBatchNo As String = ""
                    Dim TQty As String = "0"
                    Dim TDiscPer As String = "0"
                    Dim TDisc As String = "0"
                    Dim TDiscAmt As String = "0"
                    Dim TNetAmount As String = "0"
                    Dim TCGSTRate As String = "0"
                    Dim TGSTRate As String = ""
                    Dim TTaxAmt As String = "0"
                    Dim TMRPVch As String = "0"
                    Dim TPVVch As String = "0"
                    Dim TBv As String = "0"
                    Dim TCv As String = "0"
                    Dim TPv As String = "0"
                    Dim TRp As String = "0"
                    Dim TBVValue As String = "0"
                    Dim TCVValue As String = "0"
                    Dim TPVValue As String = "0"
                    Dim TRpValue As String = "0"
                    Dim TCommssn As String = "0"
                    Dim TCommssnAmt As String = "0"
                    ' TaxType_, IsKit_ and ProdType_ are form-level fields overwritten on each
                    ' line. After the loop they hold the last filled line's values.
                    TaxType_ = ""
                    Dim TFPoint As String = "0"
                    Dim TVDiscount As String = "0"
                    Dim TVDiscountValue As String = "0"
                    Dim TFPointValue As String
                    Dim TIGSTRate As String
                    Dim TOfferUID As String

                    RowCnt = RowCnt + 1

                    BillToAdrs_ = ""
                    ShipToAdrs_ = ""

                    ' Only the first counted line carries the bill-to and ship-to addresses. Every
                    ' later line sends empty strings for both.
                    If Val(RowCnt) = 1 Then
                        BillToAdrs_ = Trim(TxtBillToAdrs.Text).Replace("'", "''")
                        ShipToAdrs_ = Trim(TxtShipToAdrs.Text).Replace("'", "''")
                    End If

                    ' Cells are read partly by fixed index and partly by ClmNo_ constants.
                    ' Reordering the grid columns would silently move values into the wrong
                    ' database columns.
                    TProduct = Trim(GridData.Cell(i, ClmNo_ProdId).Text).Replace("'", "''")
                    TProductName = Trim(GridData.Cell(i, 2).Text).Replace("'", "''")
                    ' DoubleValue is passed through Trim, which turns the number into text. A
                    ' blank cell therefore still yields a numeric string.
                    TMRP = Trim(GridData.Cell(i, 3).DoubleValue)
                    TSDP = Trim(GridData.Cell(i, 4).DoubleValue)
                    TSRate = Trim(GridData.Cell(i, 5).DoubleValue)

                    TBatchNo = Trim(GridData.Cell(i, ClmNo_BatchNo).Text).Replace("'", "''")
                    TBarcode = Trim(GridData.Cell(i, 7).Text).Replace("'", "''")

                    TBv = Trim(GridData.Cell(i, 8).DoubleValue)
                    TCv = Trim(GridData.Cell(i, 9).DoubleValue)
                    TPv = Trim(GridData.Cell(i, 10).DoubleValue)
                    TRp = Trim(GridData.Cell(i, 11).DoubleValue)
                    TFPoint = Trim(GridData.Cell(i, 12).DoubleValue)
                    TQty = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    TBVValue = Trim(GridData.Cell(i, 14).DoubleValue)
                    TCVValue = Trim(GridData.Cell(i, 15).DoubleValue)
                    TPVValue = Trim(GridData.Cell(i, 16).DoubleValue)
                    TRpValue = Trim(GridData.Cell(i, 17).DoubleValue)
                    TFPointValue = Trim(GridData.Cell(i, 18).DoubleValue)
                    TVDiscount = Trim(GridData.Cell(i, 19).DoubleValue)
                    TVDiscountValue = Trim(GridData.Cell(i, 20).DoubleValue)

                    TDiscPer = Trim(GridData.Cell(i, 21).DoubleValue)
                    TDisc = Trim(GridData.Cell(i, 22).DoubleValue)

                    TCommssn = Trim(GridData.Cell(i, 23).DoubleValue)
                    TCommssnAmt = Trim(GridData.Cell(i, 24).DoubleValue)

                    TNetAmount = Trim(GridData.Cell(i, 25).DoubleValue)
                    TCGSTRate = Trim(GridData.Cell(i, 26).DoubleValue)

                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text))

                    TGSTRate = Trim(GridData.Cell(i, 28).DoubleValue)
                    TTaxAmt = Trim(GridData.Cell(i, 29).DoubleValue)
                    TIGSTRate = Trim(GridData.Cell(i, 30).DoubleValue)
                    ' The line discount amount is a copy of the discount cell. It is not computed
                    ' from the percentage.
                    TDiscAmt = Val(TDisc)

                    TOfferUID = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)
                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text))
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text))
                    IsKitBV = IsKit_
                    PSerial_ = Trim(UCase(GridData.Cell(i, 35).Text)).Replace("'", "''")

                    IsGen_NegSBill = Trim(UCase(GridData.Cell(i, 36).Text)).Replace("'", "''")
                    HSNCode = Trim(GridData.Cell(i, ClmNo_HSNCode).Text).Replace("'", "''")
                    UOM = Trim(GridData.Cell(i, ClmNo_UOM).Text).Replace("'", "''")

                    CGSTRate_ = Trim(GridData.Cell(i, ClmNo_CGST).DoubleValue)
                    CGSTAmt_ = Trim(GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue)

                    IGSTRate_ = Trim(GridData.Cell(i, ClmNo_IGST).DoubleValue)
                    IGSTAmt_ = Trim(GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue)

                    ' These two values fill UserSBillNo and UserBillNo. The two copies of the
                    ' server-side MAX+1 subquery that follow fill SBillNo and BillNo.
                    Dim Cond_SBill As String = "" & Trim(UserBillNo_) & "," & Trim(BillNo) & ""

                    ' Each line after the first is joined with UNION ALL. For example, three
                    ' filled lines give three SELECTs and three inserted rows.
                    If ExeStr <> "" Then
                        ExeStr = ExeStr & " UNION ALL "
                    End If
                    ' Values are positional and must follow the INSERT column list exactly. This
                    ' first group runs from FSessId through FormNo. An empty cheque number is sent
                    ' as '0'. A cheque date still equal to the GetDate() marker is replaced by
                    ' Get_ServerDate() formatted as dd-MMM-yyyy.
                    ExeStr = ExeStr & "SELECT " & Val(CFYear) & "," & Val(SessId) & "," _
                        & Cond_SBill & "," & Trim(UniqueSBillNo) & "," & Trim(SBillNo) & ",'" & Trim(RefNo) & "','" _
                        & Format(Me.DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(PayPrefix) & "','" _
                        & Replace(Trim(SoldBy), "'", "''") & "','" & Replace(Trim(SoldBy), "'", "''") & "','" & Trim(PayPrefix) & "','" & Trim(PartyCode) & "','" _
                        & Trim(PartyName_) & "','" & Val(ssessId_) & "','" & If(ChqNo = "", "0", Trim(ChqNo).Replace("'", "''")) & "','" _
                        & IIf(ChqDate = PType_Qry, Format(Get_ServerDate(), "dd-MMM-yyyy"), ChqDate) & "','" & Val(ChqAmount) & "','" _
                        & Trim(ChqBankCode) & "','" & Trim(ChqBankName) & "','" & Val(RatePerKGABCD) & "',"
                    ' Bill-level totals are repeated on every line. For example, a two-line bill
                    ' stores the same NetPayable and TotalBvValue on both rows. This group covers
                    ' TotalTaxAmount through DispatchTo, with the unquoted GetDate() in LRDate.
                    ExeStr = ExeStr & "'" & Val(TotalTaxAmt) & "','" & Val(RatePerKGABCD) & "','" & Val(TotalSTaxAmt) & "','" & Val(RatePerKGABCD) & "','" _
                        & Val(TotalBV) & "','" & Val(TotalCV) & "','" & Val(TotalPV) & "','" & Val(TotalRP) & "','" _
                        & Val(NetPayable) & "','" & Val(TotalCrdAmount) & "','" & Val(RndOffAmt) & "','" & Val(TotalPayableAmt) & "','" _
                        & Trim(MultiPayMode_S) & "','" & Trim(UCase(CType_Chk)) & "','" & Trim(Remarks) & "','" & Trim(DispatchStatus) & "','" _
                        & Val(RatePerKGABCD) & "'," & Trim(PType_Qry) & ",'" & Trim(RatePerKGABCD) & "','" & Trim(RatePerKGABCD) & "',"
                    ' This group covers FreightType through ReceiverIDProof. PartyCode appears in
                    ' both BillTo and BillFor, and InvoiceType is stored as BillType.
                    ExeStr = ExeStr & "'" & Trim(RatePerKGABCD) & "','" & Val(RatePerKGABCD) & "','" & Trim(RatePerKGABCD) & "','" & Trim(RatePerKGABCD) & "','" _
                        & Val(CommRecvdPer) & "','" & Trim(DlyPlace) & "','" & Trim(Act_PTypeQry) & "','" & Val(RatePerKGABCD) & "','" _
                        & Trim(PartyCode) & "','" & Val(PSessId) & "','" & Trim(PartyCode) & "','" & Trim(RatePerKGABCD) & "','" _
                        & Trim(IsCommssnAsTDisc) & "','" & Trim(CreditType) & "','" & Trim(InvoiceType).Replace("'", "''") & "','" _
                        & Val(TotalDiscAmt) & "','" & Val(TotalDisc) & "','" & Val(RatePerKGABCD) & "','" & Trim(RatePerKGABCD) & "','" _
                        & Val(RatePerKGABCD) & "','" & Trim(RatePerKGABCD) & "',"
                    ' This group covers TotalFPoint through UID. MAC_Address goes into UID, and
                    ' the same MAC_Address is later passed to Get_LastBillNo after the save.
                    ExeStr = ExeStr & "'" & Val(TotalFPoint) & "','" & Val(TotalQty) & "','" & Val(TotalCommssn) & "','" & Val(RatePerKGABCD) & "','" _
                        & Val(RecvAmt) & "','" & Val(RetToCustAmt) & "','" & Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" _
                        & Trim("v25.01.001") & "','" & Val(CashDiscPer) & "','" & Val(CashDiscAmt) & "','" & Trim(FDCode) & "','" _
                        & Trim(STNFormNo) & "','" & Trim(IsBVTrns) & "','" & Trim(MAC_Address) & "',"
                    ' The per-line product values start here, beginning with ProductId and running
                    ' through TaxType. DP takes the grid's DP cell and Rate takes the sale-rate
                    ' cell.
                    ExeStr = ExeStr & "'" & Trim(TProduct) & "','" & Trim(TProductName) & "','" & Trim(TBatchNo) & "','" & Trim(TBarcode) & "','" _
                        & Val(TQty) & "','" & Val(TMRP) & "','" & Val(TSDP) & "','" & Val(TSRate) & "','" _
                        & Val(TBv) & "','" & Val(TBVValue) & "','" & Val(TCv) & "','" & Val(TCVValue) & "','" _
                        & Val(TPv) & "','" & Val(TPVValue) & "','" & Val(TRp) & "','" & Val(TRpValue) & "','" _
                        & Trim(IsKitBV).Replace("'", "''") & "','" & Trim(TaxType_).Replace("'", "''") & "',"
                    ' This group covers Tax through CommRecvdAmt. The GST rate goes to Tax and
                    ' BillOn_ goes to IMEINo. The commission-received amount is read straight from
                    ' the label on every line.
                    ExeStr = ExeStr & "'" & Val(TGSTRate) & "','" & Val(TTaxAmt) & "','" & Val(TDiscPer) & "','" & Val(TDisc) & "','" _
                        & Val(TNetAmount) & "','" & Trim(RatePerKGABCD) & "','" & Trim(DispatchStatus) & "','" & Trim(UCase(BillOn_)) & "','" _
                        & Trim(RatePerKGABCD) & "','" & Trim(BillAs_) & "','" & Val(TVDiscount) & "','" & Val(TVDiscountValue) & "','" _
                        & Val(TFPoint) & "','" & Val(TFPointValue) & "','" & Val(TCommssn) & "','" & Val(TCommssnAmt) & "','" _
                        & Val(TOfferUID) & "','" & Trim(UCase(IsKit_)).Replace("'", "''") & "','" & Trim(UCase(ProdType_)).Replace("'", "''") & "','" & Trim(TrnsCode) & "','" _
                        & Val(CommssnRecvdPer) & "','" & Val(LblCommssnRecvdAmt.Text) & "',"
                    ' PSerial_ and IsGen_NegSBill fill IsCommssnAsTDisc and CommssnOn by position.
                    ' The courier id comes from the combo's SelectedValue through Val, so no
                    ' selection gives 0.
                    ExeStr = ExeStr & "'" & Trim(UCase(PSerial_)) & "','" & Trim(UCase(IsGen_NegSBill)) & "','" & Trim(Act_PTypeQry) & "','" _
                        & Val(CmbCourier.SelectedValue) & "','" & Trim(CmbCourier.Text).Replace("'", "''") & "'"
                    ' This last group covers HSNCode through ShipToAdrs. The GSTR tick box is
                    ' written as "Y" or "N" into the IsGSTR column.
                    ExeStr = ExeStr & ",'" & Trim(HSNCode) & "','" & Trim(UOM) & "','" & Val(CGSTRate_) & "','" & Val(CGSTAmt_) & "','" _
                        & Val(IGSTRate_) & "','" & Val(IGSTAmt_) & "','" & Val(TotalCGSTAmt) & "','" & Val(TotalIGSTAmt) & "','" _
                        & Trim(UCase(InvoiceType)).Replace("'", "''") & "','" & Trim(UCase(IsGSTR)) & "','" & IIf(ChkBxGenGSTR.Checked, "Y", "N") & "','" _
                        & Trim(BillToAdrs_) & "','" & Trim(ShipToAdrs_) & "'"

                End If

            Next i

            ' The pay-mode statements come first in the batch, and the bill INSERT is appended
            ' after a semicolon. Both receive the same subquery text for the serial number.
            Sql = Gen_PayMode_Query(SBillNo, UniqueSBillNo, InvoiceType)
            ' This list's order is the contract for every SELECT above. Adding a column means
            ' inserting its value at the same position in each group.
            Sql = Sql & ";INSERT INTO " _
                & Tbl_NmBillMast _
                & "(FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName," _
                & "FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue,NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer," _
                & "Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType," _
                & "TotalDiscountAmt,VDiscountAmt,ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward,RecvAmount,ReturnToCustAmt,UserId,UserName,Version," _
                & "CashDiscPer,CashDiscAmount,PayPrefix,STNFormNo,InTransit,UID,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo,BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,OfferUID,IsKit,ProdType,DelvPlace," _
                & "CommRecvdPer,CommRecvdAmt,IsCommssnAsTDisc,CommssnOn,PaymentDtl,CourierId,CourierName,HSNCode,UOM,CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,WalletType,IsGSTR,BillToAdrs,ShipToAdrs)"
            Sql = Sql & ExeStr

            ' The finished batch passes through Add_SqlTransaction before it is sent as one
            ' string.
            Sql = Add_SqlTransaction(Sql)

            Dim ActionFlag As Boolean = False
            Try
                ' ActionFlag becomes True only if FireQuery returns without throwing. On failure
                ' the bill-number box is selected and the form is left untouched.
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
                MsgBox("Party Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
                ActionFlag = True
            Catch ex As Exception
                MsgBox("Occurred Error While Generating Bill." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Bill Not Saved!!!")
                TxtBillNo.SelectAll()
                TxtBillNo.Focus()
            End Try

            If ActionFlag = True Then
                ' SBillNo is computed inside SQL, so the form has no local copy. The saved number
                ' is fetched afterwards for the SMS and the print.
                Dim LBillNo As String = Get_LastBillNo(MAC_Address, "", True)

                Try
                    ' An SMS is sent only when the box is ticked and the bill number, party name
                    ' and net payable are all present and non-zero. Bill type "K" uses the
                    ' pin-transfer wording.
                    If Me.ChkBxSMS.Checked = True Then
                        If Trim(LBillNo) = "" Or Trim(TxtPartyName.Text) = "" Or Val(TxtNetPayable.Text) = 0 Then
                        Else

                            Dim SMS_Str As String = ""
                            If Trim(UCase(CmbBillType.SelectedValue)) = "K" Then
                                SMS_Str = "Dear " & Trim(TxtPartyName.Text) & ", we have transferred pin against invoice no. " & Trim(LBillNo) & " and invoice amount is Rs." & Val(TxtNetPayable.Text) & "/-."
                            Else
                                SMS_Str = "Dear " & Trim(TxtPartyName.Text) & ", we have generated invoice of Rs." & Val(TxtNetPayable.Text) & "/- against Invoice No. " & Trim(LBillNo) & "."
                            End If
                            Call Send_Trans_Sms_Code(Val(TxtMobileNo.Text), SMS_Str)

                        End If
                    End If
                Catch ex As Exception
                    ' SMS errors are caught on their own. A failed message still leads on to the
                    ' print prompt and the reset.
                    MsgBox("Occurred Error While Sending SMS." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "SMS Not Sent!!!")
                End Try

                ' Printing is offered only after a successful save. An empty bill number shows
                ' "Bill Not Found" instead of printing.
                If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    Try
                        If Trim(LBillNo) = "" Then
                            MsgBox("Bill Not Found.", MsgBoxStyle.Critical, "Sorry!!!")
                        Else
                            Print_Bill(Trim(LBillNo), False, False, Val(CFYear), False, True)
                        End If
                    Catch ex As Exception
                        MsgBox("Occurred Error In Print Preview!!!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Not Print!!!")
                    End Try
                End If

                ' A full reset clears the grid and the party fields. It runs only on the success
                ' path.
                Call Reset_Form(True, True)
            End If
        Catch ex As Exception
            ' This catches errors raised while the batch is being built, before any query is sent.
            ' Focus returns to the reference number.
            MsgBox(ex.Message)
            TxtRefNo.SelectAll()
            TxtRefNo.Focus()
        End Try
    End Sub
End Class
