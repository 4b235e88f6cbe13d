' Saves a bill for the party order picked in GridData. Save_Record first checks for a courier and
' a valid order row. It then reads the header totals from the form's text boxes and each ticked
' line of GridDetail, and turns each line into one SELECT of literal values; the SELECTs are
' joined by UNION ALL under a single INSERT into TrnBillData. That insert sits between the
' pay-mode query and the order-table update, and the whole batch goes out in one FireQuery call. A
' second call writes the last bill number onto TrnPartyOrderMain, after which the user may print
' and the form reloads its orders and wallet balance.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop

Partial Public Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form


#Region "Save Purchase Bill"
    ''' <summary>
    ''' Trims the value and doubles each single quote so it can sit inside a quoted SQL literal,
    ''' e.g. " O'Neil " becomes "O''Neil".
    ''' </summary>
    Private Function EscSql(ByVal Value As String) As String
        Return Trim(Value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Depends on form and module state set elsewhere (SoldBy, FSessId, SessId, MAC_Address,
    ''' LoginGroupId, Mstr_DS and both grids) and runs start to finish: validation, building one SQL
    ''' batch, saving, stamping the order, optional print, then reloading.
    ''' </summary>
    Private Sub Save_Record()
        Sql = "" : Dim TableNm As String = "TrnBillData"
        Dim CashDiscPer As Double = 0
        Dim FirstQuery As String = "", SupplierName As String = "", Unit As String = "", GroupName As String = "", GroupID As String = "", BlankVal As String = ""
        Dim Remarks As String = "", PartyId As String = "", RefName As String = "", PartyCode As String = "", PartyName As String = "", IsCredit As String = ""
        Dim VDiscAmt As String = 0, PayModeStr As String = "", PayMode As String = "", PayModePrefix As String = "", IsKit As String = "", ProdType As String = ""
        Dim TaxType As String = "", [CType] As String = "", OrderNo As String = "", ChDDNo As String = "0", ChDate As String = "", ChAmt As String = "0"
        Dim BankCode As String = "0", BankName As String = "", BillNoPrefix As String = "", CompPrefix As String = "", STNFormNo As String = "", SelRow As String = 0
        Dim OrdQty As String = "0", RemQty As String = "0", UserBillNo As String = 0, BillSeries_Str As String = "", IsPartyOrder As String = "", PSessId As String = "0"
        Dim IsReceive As String, FPayMode As String, Scratch As String, RefNo As String, BillTblNm As String, FilterSr As String, CashCounterId As String, OfferUID As String
        Dim OrderDate As Date
        Dim BillSaved As Boolean = False
        Dim ActvRw As Short
        ' Or evaluates both sides; an empty courier list or no selection stops the save before any
        ' grid data is read.
        If IsNothing(CmbCourier.SelectedValue) = True Or CmbCourier.Items.Count = 0 Then
            MsgBox("Please Select Courier First.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Blank!!!")
            CmbCourier.Focus()
            Exit Sub
        End If
        ' Cheque, bank and form-number fields are reset on every save, so these columns carry
        ' empty or zero values for a party-order bill.
        ChDDNo = "" : ChDate = "" : ChAmt = Val(0) : BankName = Trim("") : BankCode = Val(0) : STNFormNo = Trim("")
        ' Generate_PayModeString fills the form-level PayMode_Str, PaymentDetail_Str and
        ' PayMode_Prefix, so it must run before they are copied here.
        Call Generate_PayModeString() : PayModeStr = PayMode_Str : PayMode = PaymentDetail_Str : PayModePrefix = PayMode_Prefix
        ' Kept as the text GetDate() and placed in the SQL without quotes, so SQL Server evaluates
        ' the current time when the batch runs.
        Dim currentDateTime As String = "GetDate()"
        If ChDate = "" Then ChDate = currentDateTime
        IsReceive = "N" : FPayMode = Trim(UCase("OR")) : IsCredit = "F"
        Scratch = "Y" : [CType] = "D" : RefNo = Trim(BlankVal) : Remarks = Trim("Bill Generated Against Party Order.")
        PartyId = Val(BlankVal) : RefName = Trim(BlankVal)
        ' Row 1 of GridDetail stores, in column GridActvRw_ClmNo, the GridData row the lines were
        ' loaded from; a blank cell gives Val 0.
        SelRow = Val(GridDetail.Cell(1, GridActvRw_ClmNo).Text)
        ' This runs before the Try below, so a blank row or a bad date in column 5 stops here.
        If Val(SelRow) <= 0 OrElse Not Date.TryParse(Trim(GridData.Cell(SelRow, 5).Text), OrderDate) Then
            MsgBox("Please Select a Valid Order First.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid!!!")
            Exit Sub
        End If
        ' GridData columns 2, 3 and 4 hold the order number, party code and party name of the
        ' chosen order.
        PartyCode = Trim(GridData.Cell(SelRow, 3).Text) : PartyName = Trim(GridData.Cell(SelRow, 4).Text) : OrderNo = Trim(GridData.Cell(SelRow, 2).Text)
        IsPartyOrder = "O"
        ' Uses the order's own session id when the grid has one; a blank or zero falls back to the
        ' current FSessId.
        PSessId = Val(GridData.Cell(SelRow, GrdClm_FSessId).Text) : If Val(PSessId) <= 0 Then PSessId = Val(FSessId)
        BillTblNm = "TrnBillMain"
        ' Both strings are SQL subqueries, not values: each takes Max(SBillNo)+1 (or 1 when none
        ' exist) from TrnBillMain for this SoldBy and session. For example, with a prefix ABC,
        ' SoldBy S1, FY prefix 24-25 and a current max of 41, CompPrefix yields ABC/S1/24-2542 and
        ' BillNoPrefix yields 42.
        CompPrefix = "(Select '" & EscSql(ModuleFun.CompPrefix) & "/' + '" & EscSql(SoldBy) & "/" & EscSql(Disp_FYPrefix) & "'+ Cast((Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & BillTblNm & " Where SoldBy='" & EscSql(SoldBy) & "' And FSessId=" & Val(FSessId) & ") as Varchar))" : BillNoPrefix = "(Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & BillTblNm & " Where SoldBy='" & EscSql(SoldBy) & "' And FSessId=" & Val(FSessId) & ")"
        Dim BillSeries_Cond As Object = ""
        Dim GNoCond As Object = ""
        FilterSr = ""
        ' The S pay mode uses the SoldBy/STN series and counts only S bills; every other mode uses
        ' CompPrefix/SoldBy and counts all non-S bills, so the two series are numbered separately.
        If Trim(UCase(FPayMode)) = Trim(UCase("S")) Then
            FilterSr = Trim(SoldBy) & "/STN"
            Scratch = "Y"
            GNoCond = "FSessId=" & Val(FSessId) & " And SoldBy='" & EscSql(SoldBy) & "' AND BillType IN('" & Trim("S") & "')"
        Else
            FilterSr = Trim(ModuleFun.CompPrefix) & "/" & Trim(SoldBy)
            GNoCond = "FSessId=" & Val(FSessId) & " And SoldBy='" & EscSql(SoldBy) & "' AND BillType Not IN('" & Trim("S") & "')"
        End If
        ' The next UserSBillNo is computed client-side from TrnBillMain under GNoCond, then joined
        ' to the series and FY prefix with the zero-padding that Add_Zero_Before_MaxSNo applies.
        UserBillNo = GenerateMaxCode(BillTblNm, "UserSBillNo", 1, "", "", False, "", "", "", "", "", "", "", GNoCond)
        BillSeries_Str = Trim(FilterSr) & "/" & Trim(Disp_FYPrefix) & Add_Zero_Before_MaxSNo(UserBillNo)
        CashCounterId = Val(LoginGroupId)
        ' If the party code is not in the ledger table, GroupID stays empty, Val turns it into 0
        ' and the group lookup runs with GroupId=0.
        Dim GrpDrArr() As DataRow = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & EscSql(PartyCode) & "'")
        If GrpDrArr.Length > 0 Then GroupID = GrpDrArr(0)("GroupID")
        GroupName = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(GroupID) & "", "", "Prefix", "-1")
        SupplierName = Trim(PartyCode) : Unit = Trim(PartyName)
        Try
            Dim TotalBvValue_Amt As String = "0"
            Dim TotalCVValue_Amt As String = "0"
            Dim TotalPVValue_Amt As String = "0"
            Dim TotalRPValue_Amt As String = "0"
            Dim TotalCommssn_Amt As String = "0"
            Dim TotalDispQty_tds As String = "0"
            Dim TotalAmount_Amt As String = "0"
            Dim TotalTaxAmount_Amt As String = "0"
            Dim RoundOff_tds As String = "0"
            Dim CashDiscPer_Amt As String = "0", CashDiscAmt As String = "0", NetPayable_Amt As String = "0", WalletAmt As String = "0", DImportedType As String = "N"
            Dim TotalFPoint_Amt As String = "0", IsKitBVType As String = "N", ItemType As String = "N"
            Dim TotalTaxAmt As String = "0", TotalDiscAmt As String = "0"
            Dim TotalDiscountAmt_tds As String

            ' The header totals come from the form's total boxes rather than being summed from the
            ' rows; Val turns a blank box into 0.
            TotalTaxAmt = Val(TxtTotalTaxAmt.Text) : TotalDiscAmt = Val(TxtTotalDiscount.Text)
            TotalBvValue_Amt = Val(TxtTotalBV.Text) : TotalCVValue_Amt = Val(0) : TotalPVValue_Amt = Val(0) : TotalRPValue_Amt = Val(TxtTotalRP.Text) : TotalCommssn_Amt = Val(0)
            TotalDispQty_tds = Val(TxtTotalDispQty.Text) : TotalAmount_Amt = Val(TxtTotalAmt.Text) : TotalTaxAmount_Amt = Val(TxtTotalTaxAmt.Text)
            RoundOff_tds = Val(txtRndOff.Text) : CashDiscPer_Amt = Val(0) : CashDiscAmt = Val(0) : NetPayable_Amt = Val(TxtNetPayable.Text)
            TotalFPoint_Amt = Val(0) : VDiscAmt = Val(0) : TotalDiscountAmt_tds = Val(0) + Val(0) : WalletAmt = Val(TxtWalletAmt.Text)

            ' Row 0 is skipped, so the loop covers data rows 1 to Rows-1.
            For ActvRw = 1 To CShort(GridDetail.Rows - 1)
                ' Only lines whose first column holds "1" are billed; unticked lines add nothing
                ' to FirstQuery.
                If Trim(GridDetail.Cell(ActvRw, 1).Text) = "1" Then
                    Dim ProductId As String = "", ProductName As String = "", Rate As String = "0", MRP As String = "0", DP As String = "0", Barcode As String = "", BatchNo As String = "", Qty As String = "0"
                    Dim DiscountPer As String = "0", Discount As String = "0", DiscountVal As String = "0", NetAmount As String = "0", TaxAbleAmt As String = "0", Tax As String = "", TaxAmount As String = "0"
                    Dim BrandCV As String = "0", BrandPV As String = "0", BV As String = "0", CV As String = "0", PV As String = "0", RP As String = "0", BVValue As String = "0", CVValue As String = "0", PVValue As String = "0", RPValue As String = "0"
                    Dim ProdCommssn As String = "0", ProdCommssnAmt As String = "0"
                    TaxType = ""
                    Dim FPoint As String = "0", VDiscount As String = "0", VDiscountValue As String = "0"
                    OrdQty = "0" : RemQty = "0"
                    Dim FPointValue As String, ProdCommssnAmt_Grid As String
                    ProductId = Trim(GridDetail.Cell(ActvRw, 2).Text) : ProductName = Trim(GridDetail.Cell(ActvRw, 3).Text)
                    ' BatchNo and Barcode are both read from column 5, so both columns get the
                    ' same text.
                    MRP = Trim(GridDetail.Cell(ActvRw, 21).DoubleValue) : DP = Trim(GridDetail.Cell(ActvRw, 22).DoubleValue) : Rate = Trim(GridDetail.Cell(ActvRw, 6).DoubleValue) : BatchNo = Trim(GridDetail.Cell(ActvRw, 5).Text) : Barcode = Trim(GridDetail.Cell(ActvRw, 5).Text) : BV = Trim(GridDetail.Cell(ActvRw, 7).DoubleValue)
                    CV = 0 : PV = 0 : RP = Trim(GridDetail.Cell(ActvRw, 27).DoubleValue) : FPoint = 0 : Qty = Trim(GridDetail.Cell(ActvRw, 8).DoubleValue)
                    BVValue = Trim(GridDetail.Cell(ActvRw, 11).DoubleValue) : CVValue = 0 : PVValue = 0 : RPValue = Trim(GridDetail.Cell(ActvRw, 28).DoubleValue)
                    FPointValue = 0 : VDiscount = 0 : VDiscountValue = 0
                    ' The remaining quantity is the absolute gap between ordered and billed, e.g.
                    ' ordered 10 and billed 6 gives 4, while billed 12 gives 2.
                    OrdQty = Trim(GridDetail.Cell(ActvRw, 4).DoubleValue) : RemQty = Math.Abs(Val(OrdQty) - Val(Qty))
                    DiscountPer = Trim(GridDetail.Cell(ActvRw, 23).DoubleValue)
                    Discount = Trim(GridDetail.Cell(ActvRw, 24).DoubleValue)
                    ProdCommssn = 0
                    ProdCommssnAmt = 0
                    NetAmount = Trim(GridDetail.Cell(ActvRw, 10).DoubleValue)
                    TaxAbleAmt = 0
                    TaxType = UCase(Trim(GridDetail.Cell(ActvRw, 17).Text))
                    Tax = Trim(GridDetail.Cell(ActvRw, 9).DoubleValue)
                    TaxAmount = Trim(GridDetail.Cell(ActvRw, 13).DoubleValue)
                    ProdCommssnAmt_Grid = Trim(GridDetail.Cell(ActvRw, 14).DoubleValue)
                    DiscountVal = Val(Discount)

                    '---Offer Update--------
                    OfferUID = GridDetail.Cell(ActvRw, ClmNoOfferUId_).IntegerValue
                    CashDiscPer = GridDetail.Cell(ActvRw, GrdClm_VATPer).DoubleValue
                    IsKit = Trim(UCase(GridDetail.Cell(ActvRw, 25).Text))
                    ProdType = Trim(UCase(GridDetail.Cell(ActvRw, 26).Text))
                    ' Each ticked line becomes one SELECT, so the insert writes one TrnBillData
                    ' row per line. If no line is ticked, FirstQuery stays empty and nothing
                    ' follows the INSERT column list.
                    If FirstQuery <> "" Then FirstQuery = FirstQuery & " UNION ALL "
                    ' The values here must follow the column order in the INSERT below exactly.
                    ' Header fields and totals are repeated in every line's SELECT. BillNoPrefix
                    ' and CompPrefix go in unquoted, so the server works out the bill numbers
                    ' while the batch runs.
                    FirstQuery = FirstQuery & "SELECT " & Val(FSessId) & "," & Val(SessId) & ",'" & Val(UserBillNo) & "','" & EscSql(BillSeries_Str) & "'," & Trim(BillNoPrefix) & "," & Trim(CompPrefix) & ",'" & Trim(RefNo) & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & EscSql(GroupName) & "','" & EscSql(SoldBy) & "','" & EscSql(SoldBy) & "','" & EscSql(GroupName) & "','" & EscSql(PartyCode) & "','" & EscSql(PartyName) & "','" & Val(CashCounterId) & "','" & Val(ChDDNo) & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Val(ChAmt) & "','" & Trim(BankCode) & "','" & Trim(BankName) & "','" & Val(BlankVal) & "',"
                    FirstQuery = FirstQuery & "'" & Val(TotalTaxAmt) & "','" & Val(BlankVal) & "','" & Val(TotalDiscAmt) & "','" & Val(BlankVal) & "','" & Val(TotalBvValue_Amt) & "','" & Val(TotalCVValue_Amt) & "','" & Val(TotalPVValue_Amt) & "','" & Val(TotalRPValue_Amt) & "','" & Val(NetPayable_Amt) & "','" & Val(TotalAmount_Amt) & "','" & Val(RoundOff_tds) & "','" & Val(WalletAmt) & "','" & EscSql(PayModeStr) & "','" & Trim(DImportedType) & "','" & Trim(Remarks) & "','" & Trim(DImportedType) & "','" & Val(BlankVal) & "'," & Trim(currentDateTime) & ",'" & Trim(BlankVal) & "','" & Trim(BlankVal) & "',"
                    FirstQuery = FirstQuery & "'" & Trim(BlankVal) & "','" & Val(BlankVal) & "','" & Trim(BlankVal) & "','" & Trim(BlankVal) & "','" & Val(PartyId) & "','" & Trim(RefName) & "','" & EscSql(PayMode) & "','" & Val(BlankVal) & "','" & EscSql(PartyCode) & "','" & Val(PSessId) & "','" & EscSql(PartyCode) & "','" & Trim(BlankVal) & "','" & Trim(IsReceive) & "','" & Trim(IsCredit) & "','" & Trim(FPayMode) & "','" & Val(TotalDiscountAmt_tds) & "','" & Val(VDiscAmt) & "','" & Val(BlankVal) & "','" & Trim(BlankVal) & "','" & Val(BlankVal) & "','" & Trim(BlankVal) & "',"
                    FirstQuery = FirstQuery & "'" & Val(TotalFPoint_Amt) & "','" & Val(TotalDispQty_tds) & "','" & Val(TotalCommssn_Amt) & "','" & Val(BlankVal) & "','" & Val(BlankVal) & "','" & Val(BlankVal) & "','" & Val(UserId) & "','" & EscSql(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Val(CashDiscPer_Amt) & "','" & Val(CashDiscAmt) & "','" & EscSql(PayModePrefix) & "','" & Trim(STNFormNo) & "','" & Trim(Scratch) & "','" & EscSql(MAC_Address) & "','" & EscSql(OrderNo) & "','" & Format(OrderDate, "dd-MMM-yyyy") & "',"
                    FirstQuery = FirstQuery & "'" & EscSql(ProductId) & "','" & EscSql(ProductName) & "','" & EscSql(BatchNo) & "','" & EscSql(Barcode) & "','" & Val(Qty) & "','" & Val(MRP) & "','" & Val(DP) & "','" & Val(Rate) & "','" & Val(BV) & "','" & Val(BVValue) & "','" & Val(CV) & "','" & Val(CVValue) & "','" & Val(PV) & "','" & Val(PVValue) & "','" & Val(RP) & "','" & Val(RPValue) & "','" & Trim(IsKitBVType) & "','" & EscSql(TaxType) & "',"
                    FirstQuery = FirstQuery & "'" & Val(Tax) & "','" & Val(TaxAmount) & "','" & Val(DiscountPer) & "','" & Val(Discount) & "','" & Val(NetAmount) & "','" & Trim(BlankVal) & "','" & Trim(DImportedType) & "','" & Trim(UCase([CType])) & "','" & Trim(BlankVal) & "','" & Trim(ItemType) & "','" & Val(VDiscount) & "','" & Val(VDiscountValue) & "','" & Val(FPoint) & "','" & Val(FPointValue) & "','" & Val(ProdCommssn) & "','" & Val(ProdCommssnAmt) & "','" & Val(OfferUID) & "','" & EscSql(UCase(IsKit)) & "','" & EscSql(UCase(ProdType)) & "','" & Val(OrdQty) & "','" & Val(RemQty) & "','" & Trim(UCase(IsPartyOrder)) & "',"
                    ' The courier id and name end each SELECT, matching CourierId and CourierName
                    ' at the end of the column list.
                    FirstQuery = FirstQuery & "'" & Val(CmbCourier.SelectedValue) & "','" & EscSql(CmbCourier.Text) & "'"
                End If
            Next
            ' The pay-mode query receives the same bill-number subqueries, so its rows are
            ' numbered the same way as the bill lines.
            Sql = Gen_PayMode_Query(CompPrefix, BillNoPrefix, FPayMode)
            ' A column list with no VALUES clause; the UNION ALL SELECTs appended next supply the
            ' rows.
            Sql = Sql & ";INSERT INTO " & TableNm & "(FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate,ChAmt,BankCode,BankName,FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue,NetPayable,TotalAmount,RndOff,CardAmount,PayMode,BvTransfer,Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType,TotalDiscountAmt,VDiscountAmt,ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward,RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,STNFormNo,InTransit,UID,OrderNo,OrderDate,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo,BNo,ItemType,VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,OfferUID,IsKit,ProdType,OrdQty,RemQty,OrderType,CourierId,CourierName)"
            ' The order-table update is appended to the same batch, after the bill lines.
            Sql = Sql & FirstQuery : Sql = Sql & Query_Update_OrderTbl(OrderNo)
            ' The pay-mode query, line insert and order update are wrapped by Add_SqlTransaction
            ' and sent in one call.
            Sql = Add_SqlTransaction(Sql) : MyWs.FireQuery(Sql, DsnName, UserName, Passw)
            ' Set only after the batch call returns, so the catch can tell a failure before saving
            ' from one in the steps that follow.
            BillSaved = True
            Dim Cmp As String
            '--------Generate Party Bill No---------
            Cmp = Get_LastBillNo(MAC_Address, "", False)
            ' This is a separate call after the main batch. If it fails, the bill already exists
            ' and the catch reports it as saved with a later step failing.
            Sql = "" : Sql = "Update TrnPartyOrderMain Set BillNo='" & EscSql(Cmp) & "',BillDate='" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "' Where FSessId='" & Val(PSessId) & "' And OrderNo='" & EscSql(OrderNo) & "' and OrderBy='" & EscSql(PartyCode) & "'"
            MyWs.FireQuery(Sql, DsnName, UserName, Passw)
            MsgBox("Party Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
            '----------------Print------------------
            If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                ' Print errors are handled here, so a failed preview does not reach the outer
                ' catch or trigger the failure messages.
                Try
                    If Trim(Cmp) = "" Then
                        MsgBox("Bill Not Found.", MsgBoxStyle.Critical, "Sorry!!!")
                    Else
                        Print_Bill(Trim(Cmp), False, False, 0, False, False)
                    End If
                Catch ex As Exception : MsgBox(ex.Message) : MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")
                End Try
            End If
            '----------------End Print--------------
            Call Clear() : Call LoadOrder() : Call Get_PartyWalletBalance(SoldBy, "A")
        Catch ex As Exception : MsgBox(ex.Message)
            ' Tells the user whether the bill reached the database, so a retry after a later
            ' failure does not create a second bill unnoticed.
            If BillSaved Then
                MsgBox("Party Bill saved, but a later step failed. Please check the bill before saving again.", MsgBoxStyle.Exclamation, "Saved!!!")
            Else
                ' Focus returns to the first detail line's column 6 so the user can correct the
                ' lines and save again.
                MsgBox("Party Bill not saved!!!", MsgBoxStyle.Critical, "Not saved!!!") : GridDetail.Focus() : GridDetail.Cell(1, 6).SetFocus()
            End If
        End Try
    End Sub
#End Region
End Class
