Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Save_Record turns the form's payment choice, bill totals and every filled grid line into one
    ''' SQL batch, sends it with MyWs.FireQuery, and then does the after-save steps. The bill
    ''' numbers are never worked out on the client. They are subqueries that take the highest serial
    ''' for this seller and financial session and add one, so the server resolves them when the
    ''' batch runs. Each product line becomes one SELECT that repeats the header values, and the
    ''' SELECTs are chained with UNION ALL into a single INSERT. Payment-mode SQL goes before the
    ''' INSERT, and customer SQL plus an optional customer-master update go after it, before the
    ''' whole text is passed to Add_SqlTransaction. On success, the bill number is read back, an SMS
    ''' and a print prompt may follow, and Reset_Form(True, True) clears everything.
    ''' </summary>
    Private Sub Save_Record()
        Sql = ""
        Dim FChq_DD_Bank_, FChq_DD_Bank_name_, BillNrm, CheckBillNo_Str, FBSType, BillType, BlankVal, CGSTAmt_, CGSTPer_, FChq_DD_Amt_ As String
        Dim FChq_DD_Date_, FChq_DD_No_, CommRecvdPer, CTypeStr, Jtype, PayPrefix, DCNo, DelvryPlace, CustFormNo, DeilvryDate As String
        Dim HSNCode_, IGSTAmt_, IGSTPer_, CustCode, BillFormat, ReceiverId, ReceiverNm, CreditType, ItmType As String
        Dim JoinRes As Object = "" : Dim JoinFlag As String = "N"
        Dim OfferUID, BillBy, Party_GroupId, CusNM, PayDtlStr, PayModeStr, STotRecvd, FNum, Adds, RefNo, Remarks, STotRetCust As String
        Dim BillNm As String = Sv_TblNm
        CustCode = ""
        Dim CheckUserBillNo_Str, LoginGrp As String
        Dim StUUsed As String = ""
        ReceiverId = "" : ReceiverNm = "" : CTypeStr = "" : Party_GroupId = "" : BlankVal = "" : Remarks = "" : FNum = "" : Adds = ""
        BillBy = "" : CusNM = "" : CreditType = ""
        Dim BillMainTblNm, STotCGSTAmt, STotIGSTAmt As String
        Dim STotVDisc As String = 0
        PayModeStr = "" : Jtype = "" : PayPrefix = "" : CustFormNo = 0
        BillNrm = ""
        Dim UOM_, BillNoStr As String
        Dim UserBillNoStr As String = ""
        BillNoStr = "" : BillType = "" : FChq_DD_No_ = "0" : FChq_DD_Date_ = "" : FChq_DD_Amt_ = "0" : FChq_DD_Bank_ = "0" : FChq_DD_Bank_name_ = ""
        CheckUserBillNo_Str = "" : CheckBillNo_Str = "" : DelvryPlace = "" : PayDtlStr = "" : STotRecvd = 0 : STotRetCust = 0 : CommRecvdPer = "0"
        HSNCode_ = "" : UOM_ = "" : CGSTPer_ = "0" : CGSTAmt_ = "0" : IGSTPer_ = "0" : IGSTAmt_ = "0" : STotCGSTAmt = "0" : STotIGSTAmt = "0"
        Dim TInvoiceNo, JoinSql As String
        Dim JoinArr() As String

        ' A cheque wins over a DD when both boxes are checked. With neither checked, the
        ' instrument number is empty and the amount and bank are zero, and the date is filled at
        ' 473.
        If ChkBxChq.Checked = True Then
            FChq_DD_No_ = Trim(TxtChqNo.Text) : FChq_DD_Date_ = DTPChq.Value : FChq_DD_Amt_ = Val(TxtChqAmt.Text)
            FChq_DD_Bank_name_ = Replace(Trim(CmbChqBank.Text), "'", "''") : FChq_DD_Bank_ = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked = True Then
            FChq_DD_No_ = Trim(TxtDDNo.Text) : FChq_DD_Date_ = DTPDD.Value : FChq_DD_Amt_ = Val(TxtDDAmt.Text)
            FChq_DD_Bank_name_ = Replace(Trim(CmbDDBank.Text), "'", "''") : FChq_DD_Bank_ = Val(CmbDDBank.SelectedValue)
        Else
            FChq_DD_No_ = "" : FChq_DD_Date_ = "" : FChq_DD_Amt_ = Val(0)
            FChq_DD_Bank_name_ = Trim("") : FChq_DD_Bank_ = Val(0)
        End If
        ' This must run before PayMode_Str, PaymentDetail_Str and PayMode_Prefix are copied on the
        ' next line, so the copies hold whatever it leaves in them.
        Generate_PayModeString()
        PayModeStr = PayMode_Str : PayDtlStr = PaymentDetail_Str : Jtype = Trim(BlankVal) : PayPrefix = PayMode_Prefix
        If Val(LblCommssnRecvdAmt.Text) > 0 Then CommRecvdPer = Val(Commssn_RecvdOnSalePer)
        ' DeilvryDate holds the SQL text GetDate(), not a date. It is joined in unquoted at 594,
        ' so the server supplies the delivery date when the batch runs.
        DeilvryDate = "GetDate()"
        ' The date must be text that CDate can parse, because the row SELECT at 588 formats it
        ' through CDate. An unparsable value would throw there and reach the outer Catch.
        If FChq_DD_Date_ = "" Then FChq_DD_Date_ = Get_ServerDate()
        ItmType = "G"
        ' "G" is the customer bill's type, as the POS slip and order-bill prints read it; the invoice
        ' type (V/S) goes into InvoiceType.
        BillType = "G"
        CreditType = "F"
        RefNo = Replace(Trim(TxtRefNo.Text), "'", "''") : Remarks = Replace(Trim(TxtRemarks.Text), "'", "''") : DCNo = Replace(Trim(TxtDCNo.Text), "'", "''")
        If False And CmbType.SelectedIndex = 0 Then
            FNum = Trim(TxtRefIDNo.Text) : Adds = Replace(Trim(TxtRefName.Text), "'", "''")
        Else
            FNum = Val(BlankVal) : Adds = Replace(Trim(TxtRefName.Text), "'", "''")
        End If
        ' BillNrm is only the first character of the CmbType text. At 646, "N" decides whether the
        ' customer-master update is added.
        DelvryPlace = Replace(Trim(TxtDelvPlace.Text), "'", "''") : BillNrm = Strings.Left(Me.CmbType.Text, 1)
        ' Both statements belong to the single-line If, so they run only for the first CmbType
        ' entry. The text returned by Insert_NewCustomerDtl is not run here; it is appended to the
        ' batch at 631.
        If CmbType.SelectedIndex = 0 Then Generate_CustCode() : CustCode = Insert_NewCustomerDtl()
        ' TxtPartyCode is overwritten with TxtCustCode before BillBy is read, so BillBy is always
        ' the customer code shown on the form.
        Me.TxtPartyCode.Text = Trim(TxtCustCode.Text) : BillBy = Replace(Trim(TxtPartyCode.Text), "'", "''") : CusNM = Replace(Trim(TxtPartyName.Text), "'", "''")
        CustFormNo = Trim(TxtCustCode.Text) : BillMainTblNm = "TrnBillMain" : BillFormat = "" : FBSType = "BOS"
        ' FBSType becomes "TI" when the seller's invoice type is "V", otherwise it stays "BOS".
        ' For the "17-18/" prefix, only non-"V" bills filter numbering by InvoiceType. For every
        ' other prefix, both kinds filter by it.
        If Disp_FYPrefix = "17-18/" Then
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then
                FBSType = "TI"
            Else
                If True Then BillFormat = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
            End If
        Else
            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "V" Then FBSType = "TI"
            If True Then BillFormat = " AND InvoiceType='" & Trim(UCase(SoldBy_Allow_InvoiceType)) & "'"
        End If
        ' This builds SQL text, not a number. With CompPrefix "AB", SoldBy "S1", FBSType "TI",
        ' Disp_FYPrefix "P/" and a highest matching SBillNo of 41, it resolves to AB/S1/TI/P/42.
        ' With no matching rows, the serial starts at 1.
        CheckBillNo_Str = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(FBSType) & "/" & _
                            Trim(Disp_FYPrefix) & "'+ Cast((Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & _
                            BillMainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & BillFormat & ") as Varchar))"
        ' This is the numeric serial on its own, using the same filter as the text number above.
        ' This keeps SBillNo and the tail of BillNo in step.
        CheckUserBillNo_Str = "(Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & _
                            BillMainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & BillFormat & ")"
        BillNoStr = CheckBillNo_Str : UserBillNoStr = CheckUserBillNo_Str
        ' GSTR bills take their own series. BillFormat is replaced rather than extended, so only
        ' rows with IsGSTR='Y' are counted, by UserSBillNo, and the invoice-type filter is
        ' dropped. The "." after FBSType gives numbers like AB/S1/TI./P/7. The Check* strings keep
        ' the normal series.
        If ChkBxGenGSTR.Checked = True Then
            BillFormat = " AND IsGSTR='Y'"
            BillNoStr = "(Select '" & Trim(CompPrefix) & "/' + '" & Trim(SoldBy) & "/" & Trim(FBSType) & Trim(".") & "/" & _
                            Trim(Disp_FYPrefix) & "'+ Cast((Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " & _
                            BillMainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & BillFormat & ") as Varchar))"
            UserBillNoStr = "(Select Case When Max(UserSBillNo) Is Null Then 1 Else Max(UserSBillNo)+1 End From " & _
                                BillMainTblNm & " Where SoldBy='" & Trim(SoldBy) & "' And FSessId=" & Val(FSessId) & BillFormat & ")"
        End If

        If Val(TxtPartyGroupId.Text) = 0 Then
            Party_GroupId = "-1"
        Else : Party_GroupId = Val(TxtPartyGroupId.Text)
        End If
        LoginGrp = Val(LoginGroupId) : CTypeStr = "GC"

        ' When the party name box is hidden, the seller itself is recorded as the receiver.
        If TxtPartyName.Visible = False Then
            ReceiverId = Trim(SoldBy)
            ReceiverNm = Trim(SoldBy_Name)
        Else
            ReceiverId = Trim(TxtPartyCode.Text)
            ReceiverNm = Trim(TxtPartyName.Text)
        End If

        Try
            Dim STotBV As String = "0", STotCV As String = "0", STotPV As String = "0", STotRP As String = "0", STotCommssn As String = "0"
            Dim STotQty As String = "0", STotAmt As String = "0", STotTaxAmt As String = "0", STotRndOff As String = "0", STotalBillAmount As String = "0"
            Dim STotalCashDisc As String = "0", STotalCashDiscAmt As String = "0", STotalNetPayable As String = "0", STotWalletAmt As String = "0"
            Dim EditAllow As String = "N", STotalFPoint As String = "0", IsKitBV_ As String = "N", ItemTypeStr As String = "N"
            Dim TotTaxPer As String = "0", DSchPer As String = "0"
            Dim STotalDisc As String
            ' Every total goes through Val, so empty or non-numeric text is saved as 0 rather than
            ' failing. STotalDisc adds the trade discount to the cash discount amount, e.g. 10 + 5
            ' gives 15.
            TotTaxPer = Val(TxtTotalTaxAmt.Text) : DSchPer = Val(TxtTradeDisc.Text)
            STotBV = Val(TxtTotalBV.Text) : STotCV = Val(TxtTotalCV.Text) : STotPV = Val(TxtTotalPV.Text)
            STotRP = Val(TxtTotalRP.Text) : STotCommssn = Val(TxtTotalCommssn.Text) : STotQty = Val(TxtTotalQty.Text)
            STotAmt = Val(TxtAmount.Text) : STotTaxAmt = Val(TxtTotalTaxAmt.Text)
            STotRndOff = Val(TxtRndOff.Text)
            STotalBillAmount = Val(TxtTotalAmount.Text) : STotalCashDisc = Val(TxtCashDiscPer.Text) : STotalCashDiscAmt = Val(TxtCashDiscAmt.Text)
            STotalNetPayable = Val(TxtNetPayable.Text) : STotalFPoint = Val(TxtTotalFPoint.Text) : STotVDisc = Val(TxtTotalVDiscount.Text)
            STotalDisc = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            STotRecvd = Val(TxtRecvAmt.Text) : STotRetCust = Val(LblRetToCust.Text) : STotWalletAmt = Val(TxtWalletAmt.Text)
            STotCGSTAmt = Val(TxtTotalCGSTAmt.Text) : STotIGSTAmt = Val(TxtTotalIGSTAmt.Text)

            ' Row 0 is skipped, and rows with no product id are ignored, so blank grid lines add
            ' nothing to the batch.
            For i = 1 To GridData.Rows - 1
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then
                    Dim ProdCd As String = "" : Dim ProdNm As String = "" : Dim ProdRate As String = "0" : Dim MRP As String = "0"
                    Dim ProdDP As String = "0" : Dim Barcode_ As String = "" : Dim BatchNo_ As String = "" : Dim ProdQty As String = "0"
                    Dim ProdDiscPer As String = "0" : Dim ProdDisc As String = "0" : Dim ProdDiscVal As String = "0"
                    Dim ProdNetAmt As String = "0" : Dim ProdAmt As String = "0" : Dim ProdTax As String = "" : Dim ProdTaxAmt As String = "0"
                    Dim ProdBV As String = "0" : Dim ProdCV As String = "0" : Dim ProdPV As String = "0" : Dim ProdRP As String = "0"
                    Dim ProdBVVal As String = "0" : Dim ProdCVVal As String = "0" : Dim ProdPVVal As String = "0" : Dim ProdRPVal As String = "0"
                    Dim ProdCommssn As String = "0" : Dim ProdCommssnAmt As String = "0" : TaxType_ = ""
                    Dim ProdFPoint As String = "0" : Dim ProdVDisc As String = "0" : Dim ProdVDiscValue As String = "0"
                    Dim ProdFPValue, ProdCAmt As String
                    ProdCd = Replace(Trim(GridData.Cell(i, ClmNo_ProdId).Text), "'", "''")
                    ProdNm = Replace(Trim(GridData.Cell(i, 2).Text), "'", "''")
                    MRP = Trim(GridData.Cell(i, 3).DoubleValue) : ProdDP = Trim(GridData.Cell(i, 4).DoubleValue)
                    ProdRate = Trim(GridData.Cell(i, 5).DoubleValue)
                    BatchNo_ = Replace(Trim(GridData.Cell(i, ClmNo_BatchNo).Text), "'", "''") : Barcode_ = Replace(Trim(GridData.Cell(i, 7).Text), "'", "''")
                    ProdBV = Trim(GridData.Cell(i, 8).DoubleValue) : ProdCV = Trim(GridData.Cell(i, 9).DoubleValue)
                    ProdPV = Trim(GridData.Cell(i, 10).DoubleValue) : ProdRP = Trim(GridData.Cell(i, 11).DoubleValue)
                    ProdFPoint = Trim(GridData.Cell(i, 12).DoubleValue) : ProdQty = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    ProdBVVal = Trim(GridData.Cell(i, 14).DoubleValue) : ProdCVVal = Trim(GridData.Cell(i, 15).DoubleValue)
                    ProdPVVal = Trim(GridData.Cell(i, 16).DoubleValue) : ProdRPVal = Trim(GridData.Cell(i, 17).DoubleValue)
                    ProdFPValue = Trim(GridData.Cell(i, 18).DoubleValue)
                    ProdVDisc = Trim(GridData.Cell(i, 19).DoubleValue) : ProdVDiscValue = Trim(GridData.Cell(i, 20).DoubleValue)
                    ProdDiscPer = Trim(GridData.Cell(i, 21).DoubleValue) : ProdDisc = Trim(GridData.Cell(i, 22).DoubleValue)
                    ProdCommssn = Trim(GridData.Cell(i, 23).DoubleValue) : ProdCommssnAmt = Trim(GridData.Cell(i, 24).DoubleValue)
                    ProdNetAmt = Trim(GridData.Cell(i, 25).DoubleValue) : ProdAmt = Trim(GridData.Cell(i, 26).DoubleValue)
                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text))
                    ProdTax = Trim(GridData.Cell(i, 28).DoubleValue) : ProdTaxAmt = Trim(GridData.Cell(i, 29).DoubleValue)
                    ProdCAmt = Trim(GridData.Cell(i, 30).DoubleValue)
                    ProdDiscVal = Val(ProdDisc)
                    OfferUID = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)
                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text))
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text))
                    IsKitBV_ = IsKit_
                    HSNCode_ = Replace(Trim(GridData.Cell(i, ClmNo_HSNCode).Text), "'", "''") : UOM_ = Replace(Trim(GridData.Cell(i, ClmNo_UOM).Text), "'", "''")
                    CGSTPer_ = Trim(GridData.Cell(i, ClmNo_CGST).DoubleValue) : CGSTAmt_ = Trim(GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue)
                    IGSTPer_ = Trim(GridData.Cell(i, ClmNo_IGST).DoubleValue) : IGSTAmt_ = Trim(GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue)

                    ' TInvoiceNo fills UserSBillNo and UserBillNo, and the two Check* subqueries
                    ' then fill SBillNo and BillNo. For a normal bill both pairs are the same
                    ' subqueries. For a GSTR bill, the user pair comes from the GSTR series.
                    TInvoiceNo = "" & Trim(UserBillNoStr) & "," & Trim(BillNoStr) & ""
                    If False Then TInvoiceNo = "" & Trim(CheckUserBillNo_Str) & "," & Trim(CheckBillNo_Str) & ""
                    ' UNION ALL rather than UNION keeps two identical lines as two rows instead of
                    ' merging them.
                    If StUUsed <> "" Then StUUsed = StUUsed & " UNION ALL "

                    ' Values must stay in exactly the order of the column list at 629. A column
                    ' added there needs its value at the same position here, or every later value
                    ' shifts. Text values have single quotes doubled; numeric ones go through Val.
                    StUUsed = StUUsed & "SELECT " & Val(FSessId) & "," & Val(SessId) & "," & TInvoiceNo & "," & Trim(CheckUserBillNo_Str) & "," & _
                               Trim(CheckBillNo_Str) & ",'" & Trim(RefNo) & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & _
                               Trim(CTypeStr) & "','" & Trim(SoldBy) & "','" & Trim(SoldBy) & "','" & Trim(CTypeStr) & "','" & Trim(BillBy) & "','" & _
                               Trim(CusNM) & "','" & Val(LoginGrp) & "','" & If(FChq_DD_No_ = "", "0", Trim(FChq_DD_No_).Replace("'", "''")) & "','" & Format(CDate(FChq_DD_Date_), "dd-MMM-yyyy") & "','" & _
                               Val(FChq_DD_Amt_) & "','" & Trim(FChq_DD_Bank_) & "','" & Trim(FChq_DD_Bank_name_) & "','" & Val(CustFormNo) & "',"

                    ' DeilvryDate is the only value left unquoted, so it stays a server expression
                    ' rather than a string.
                    StUUsed = StUUsed & "'" & Val(TotTaxPer) & "','" & Val(BlankVal) & "','" & Val(DSchPer) & "','" & Val(BlankVal) & "','" & _
                            Val(STotBV) & "','" & Val(STotCV) & "','" & Val(STotPV) & "','" & Val(STotRP) & "','" & _
                            Val(STotalNetPayable) & "','" & Val(STotAmt) & "','" & Val(STotRndOff) & "','" & Val(STotWalletAmt) & "','" & _
                            Trim(PayModeStr) & "','" & Trim(EditAllow) & "','" & Trim(Remarks) & "','" & Trim(EditAllow) & "','" & _
                            Val(BlankVal) & "'," & Trim(DeilvryDate) & ",'" & Trim(BlankVal) & "','" & Trim(BlankVal) & "',"

                    StUUsed = StUUsed & "'" & Trim(BlankVal) & "','" & Val(BlankVal) & "','" & Trim(BlankVal) & "','" & Trim(BlankVal) & "','" & _
                    Val(FNum) & "','" & Trim(Adds) & "','" & Trim(Jtype) & "','" & Val(BlankVal) & "','" & Trim(BillBy) & "','" & _
                    Val(PSessId) & "','" & Trim(BillNrm) & "','" & Trim(DCNo) & "','" & Trim(ItmType) & "','" & Trim(CreditType) & "','" & _
                    Trim(BillType) & "','" & Val(STotalDisc) & "','" & Val(STotVDisc) & "','" & Replace(Trim(ReceiverId), "'", "''") & "','" & Replace(Trim(ReceiverNm), "'", "''") & "','" & _
                    Replace(Trim(TxtContactNo.Text), "'", "''") & "','" & Trim(BlankVal) & "',"

                    StUUsed = StUUsed & "'" & Val(STotalFPoint) & "','" & Val(STotQty) & "','" & Val(STotCommssn) & "','" & Val(BlankVal) & "','" & _
                    Val(STotRecvd) & "','" & Val(STotRetCust) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & _
                    Val(STotalCashDisc) & "','" & Val(STotalCashDiscAmt) & "','" & Trim(PayPrefix) & "','" & Trim(DelvryPlace) & "','" & _
                    Trim(PayDtlStr) & "','" & Trim(MAC_Address) & "',"

                    ' From here on, the values belong to the line itself, starting at ProductId in
                    ' the column list. Everything before repeats the bill header on every line.
                    StUUsed = StUUsed & "'" & Trim(ProdCd) & "','" & Trim(ProdNm) & "','" & Trim(BatchNo_) & "','" & Trim(Barcode_) & "','" & _
                    Val(ProdQty) & "','" & Val(MRP) & "','" & Val(ProdDP) & "','" & Val(ProdRate) & "','" & Val(ProdBV) & "','" & _
                    Val(ProdBVVal) & "','" & Val(ProdCV) & "','" & Val(ProdCVVal) & "','" & Val(ProdPV) & "','" & Val(ProdPVVal) & "','" & _
                    Val(ProdRP) & "','" & Val(ProdRPVal) & "','" & Replace(Trim(IsKitBV_), "'", "''") & "','" & Replace(Trim(TaxType_), "'", "''") & "',"

                    StUUsed = StUUsed & "'" & Val(ProdTax) & "','" & Val(ProdTaxAmt) & "','" & Val(ProdDiscPer) & "','" & Val(ProdDisc) & "','" & _
                     Val(ProdNetAmt) & "','" & Trim(BlankVal) & "','" & Trim(EditAllow) & "','" & Trim(BlankVal) & "','" & Trim(BlankVal) & "','" & _
                     Trim(ItemTypeStr) & "','" & Val(ProdVDisc) & "','" & Val(ProdVDiscValue) & "','" & Val(ProdFPoint) & "','" & _
                     Val(ProdFPValue) & "','" & Val(ProdCommssn) & "','" & Val(ProdCommssnAmt) & "','" & Val(OfferUID) & "','" & _
                     Replace(Trim(UCase(IsKit_)), "'", "''") & "','" & Replace(Trim(UCase(ProdType_)), "'", "''") & "','" & Val(CommRecvdPer) & "','" & Val(LblCommssnRecvdAmt.Text) & "'"

                    ' IsGSTR is "Y" only when the GSTR box is checked. That is the flag the GSTR
                    ' numbering subqueries at 507 filter on.
                    StUUsed = StUUsed & ",'" & Trim(HSNCode_) & "','" & Trim(UOM_) & "','" & Val(CGSTPer_) & "','" & Val(CGSTAmt_) & "','" & _
                    Val(IGSTPer_) & "','" & Val(IGSTAmt_) & "','" & Val(STotCGSTAmt) & "','" & Val(STotIGSTAmt) & "','" & _
                    Trim(UCase(SoldBy_Allow_InvoiceType)) & "','" & IIf(ChkBxGenGSTR.Checked = True, "Y", "N") & "'"

                End If
            Next
            ' The payment-mode SQL gets the normal-series subqueries and comes first in the batch,
            ' with the INSERT joined after it by a semicolon.
            Sql = Gen_PayMode_Query(CheckBillNo_Str, CheckUserBillNo_Str, BillType)
            Sql = Sql & ";INSERT INTO " & BillNm & "(FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName,FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue,NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer,Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType,TotalDiscountAmt,VDiscountAmt,ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward,RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,DelvPlace,PaymentDtl,UID,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo,BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,OfferUID,IsKit,ProdType,CommRecvdPer,CommRecvdAmt,HSNCode,UOM,CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,IsGSTR)"
            Sql = Sql & StUUsed
            ' CustCode is empty unless 486 ran, in which case the customer insert text follows the
            ' bill rows.
            Sql = Sql & CustCode
            Try
                ' Joining runs only for DP billing when the mobile number is not already a member.
                ' It needs a positive SoldBy_FormNo and a contact number other than empty or "0";
                ' otherwise Exit Try leaves JoinFlag as "N". This web call runs at once, before
                ' the bill batch is sent, so its result does not depend on the bill saving.
                If ChkBxBillOnDp.Checked = True And Not Cust_MobNo_AlreadyExists_As_Mem Then
                    If Val(SoldBy_FormNo) <= 0 Or (Trim(TxtContactNo.Text) = "" Or Trim(TxtContactNo.Text) = "0") Then Exit Try
                    JoinSql = "EXEC Customer_Joining '" & Val(SoldBy_FormNo) & "','" & Replace(Trim(TxtPartyName.Text), "'", "''") & "','" & _
                              Replace(Trim(TxtAddress.Text), "'", "''") & "','" & Val(CmbState.SelectedValue) & "','" & _
                              Replace(Trim(TxtContactNo.Text), "'", "''") & "','" & Trim("") & "','" & Trim(SoldBy) & "'"
                    JoinRes = MyWs.GetData(JoinSql, DsnName, UserName, Passw)
                    ' The reply is split as "text;flag". If it has no semicolon, JoinArr(1)
                    ' throws, the inner Catch reports it, JoinFlag stays "N" and saving continues.
                    JoinArr = JoinRes.Split(";")
                    JoinRes = JoinArr(0) : JoinFlag = JoinArr(1)
                    If Trim(UCase(JoinFlag)) = "Y" And Trim(JoinRes) <> "" Then Send_Trans_Sms_Code(Val(TxtContactNo.Text), JoinRes)
                End If
            Catch ex As Exception
                MsgBox("Occurred Error While Registering New Customer:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Not Registered!!!")
            End Try
            ' This is added only for BillNrm "N". It comes after the INSERT in the same batch, so
            ' the customer row gets JoinFlag and a bill number found by FormNo, FSessId and party
            ' name.
            If UCase(Trim(BillNrm)) = "N" Then
                Sql = Sql & " ;UPDATE M_CustomerMaster SET IsJoin='" & Trim(JoinFlag) & _
                      "',RegBillNo=(Select Top 1 BillNo From TrnBillMain Where BillFor='" & UCase(Trim(BillNrm)) & _
                      "' And FormNo='" & Val(CustFormNo) & "' And FSessId='" & Val(FSessId) & "' And PartyName='" & Trim(CusNM) & _
                      "') WHERE CustCode='" & Val(CustFormNo) & "'"
            End If
            Sql = Add_SqlTransaction(Sql)
            Dim LCheck As Boolean = False
            Try
                ' If this throws, the form is not reset, so the operator can fix the entry and
                ' save again. LCheck stays False, which skips the after-save steps.
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
                MsgBox("Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
                LCheck = True
            Catch ex As Exception
                MsgBox("Occurred Error While Generating Bill." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Bill Not Saved!!!")
                TxtRefNo.SelectAll() : TxtRefNo.Focus()
            End Try
            If LCheck = True Then
                ' The client never knew the number the server assigned, so it is read back here,
                ' keyed by MAC_Address, for the SMS text.
                Dim Curr_Bill_No As String = Get_LastBillNo(MAC_Address, "", False)
                Try
                    If ChkBxSMS.Checked = True Then
                        ' The SMS is skipped when there is no bill number, no party name or a net
                        ' payable of 0. A send failure only shows a message; the saved bill
                        ' stands.
                        If Trim(Curr_Bill_No) = "" Or Trim(TxtPartyName.Text) = "" Or Val(TxtNetPayable.Text) = 0 Then
                        Else
                            Dim CMBdyStr As String : CMBdyStr = ""
                            CMBdyStr = "Dear " & Trim(TxtPartyName.Text) & ", Thank you for purchased!, You have purchased of Rs." & Val(TxtNetPayable.Text) & _
                                       "/- against Invoice No. " & Trim(Curr_Bill_No) & "."
                            Send_Trans_Sms_Code(Val(TxtContactNo.Text), CMBdyStr)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Occurred Error While Sending SMS." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "SMS Not Sent!!!")
                End Try
                If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    PnlPrint.Visible = True
                Else
                    PnlPrint.Visible = False
                End If
                ' Both True arguments clear the grid lines and the party details, so the next bill
                ' starts empty.
                Reset_Form(True, True)
            End If
        Catch ex As Exception
            ' Any earlier exception, such as CDate failing at 588, also resets the form. This
            ' discards the grid lines that were entered.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!!!") : Reset_Form(True, True)
            TxtRefNo.SelectAll() : TxtRefNo.Focus()
        End Try
    End Sub

End Class
