Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports CrystalDecisions.ReportSource

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Save_Record turns the whole bill into one SQL batch and runs it in a single FireQuery call.
    ''' Every grid line becomes one SELECT row, and the bill-level totals, party, payment and
    ''' bill-number values are repeated on each row. On success it offers to print and resets the
    ''' form. On any exception nothing is reset, so the user can retry.
    ''' </summary>
    Private Sub Save_Record()

        ' Sql is a form-level string, so it is emptied before the batch is built in it.
        Sql = ""
        Dim VIDType As String
        Dim VDate As String
        Dim VTrnType As String
        Dim VBillType As String
        Dim VRefNo As String
        Dim VOfferUID As String
        ' Sv_TblNm names the table that the final INSERT writes every bill line into.
        Dim Tbl_Nm As String = Sv_TblNm
        Dim VDetailSql As String = ""
        Dim VPartyCode As String = ""
        Dim VPartyName As String = ""
        Dim VGroupPrefix As String = ""
        Dim VGroupId As String = ""
        Dim VBlank As String = ""
        Dim VRemarks As String = ""
        Dim VRefId As String = ""
        Dim VRefName As String = ""
        Dim VFCode As String = ""
        Dim VFName As String = ""
        Dim VIsCredit As String = ""
        ' These values are kept as strings because each one is concatenated into the SQL text. Val
        ' results are stored back as their text form, so an empty box becomes "0".
        Dim VTotalVDisc As String = CStr(0)
        Dim VPayMode_Str As String = ""
        Dim VJType As String = ""
        Dim VPayMode_Prefix As String = ""
        Dim VFormNo As String = CStr(0)
        Dim VBillFor As String = ""
        Dim VBillTo As String = ""
        Dim VChqNo As String = "0"
        Dim VChqDate As String = ""
        Dim VChqAmt As String = "0"
        Dim VChqBankCode As String = "0"
        Dim VChqBankName As String = ""
        Dim VSBillNo As String = ""
        Dim VBillNo As String = ""
        Dim VDeliveryPlace As String = ""
        Dim VPayDtlStr As String = ""
        Dim VRecvAmt As String = CStr(0)
        Dim VRetrnAmt As String = CStr(0)
        Dim VCommssnRecvdOnSalePer As String = "0"
        ' Written unchanged into the Version column of every inserted row.
        Const VVersion As String = "v25.01.001" ' Version No.

        'Get Cheque / DD Detail
        If ChkBxChq.Checked Then
            ' Cheque wins over DD. If both boxes are checked, only the cheque fields are used,
            ' because of the If/ElseIf order.
            VChqNo = Trim(TxtChqNo.Text)
            VChqDate = CStr(DTPChq.Value)
            VChqAmt = Val(TxtChqAmt.Text)
            VChqBankName = Replace(Trim(CmbChqBank.Text), "'", "''")
            VChqBankCode = Val(CmbChqBank.SelectedValue)
        ElseIf ChkBxDD.Checked Then
            VChqNo = Trim(TxtDDNo.Text)
            VChqDate = CStr(DTPDD.Value)
            VChqAmt = Val(TxtDDAmt.Text)
            VChqBankName = Replace(Trim(CmbDDBank.Text), "'", "''")
            VChqBankCode = Val(CmbDDBank.SelectedValue)
        Else
            ' With neither cheque nor DD, the date is left blank here and then set to the
            ' GetDate() marker two steps below.
            VChqNo = ""
            VChqDate = ""
            VChqAmt = Val(0)
            VChqBankName = Trim("")
            VChqBankCode = Val(0)
        End If

        ' Becomes the first value (IDType) of every row: "C" for a preferred customer, "D"
        ' otherwise.
        If IsPreferCustomer Then VIDType = "C" Else VIDType = "D"

        ' PayMode_Str, PaymentDetail_Str and PayMode_Prefix are read only after this call, and
        ' they fill the PayMode, PaymentDtl and PayPrefix columns.
        Generate_PayModeString()
        VPayMode_Str = PayMode_Str
        VPayDtlStr = PaymentDetail_Str
        VJType = Trim(VBlank)
        VPayMode_Prefix = PayMode_Prefix

        ' The commission-received percent is stored only when a received amount is shown.
        ' Otherwise CommRecvdPer stays "0".
        If Val(LblCommssnRecvdAmt.Text) > 0 Then VCommssnRecvdOnSalePer = Val(Commssn_RecvdOnSalePer)

        ' VDate holds SQL text, not a date. It is inserted unquoted so the database evaluates
        ' GetDate() itself; it fills the LRDate column.
        VDate = "GetDate()"
        ' A blank cheque date is set to the same marker text. When each row is built, that match
        ' is detected and the local server date is written to ChDate instead.
        If VChqDate = "" Then VChqDate = VDate
        VTrnType = "R"
        VBillType = "D"
        VIsCredit = "F"
        ' Single quotes are doubled so typed text cannot close the quoted SQL literals it is
        ' placed in.
        VRefNo = Replace(Trim(TxtRefNo.Text), "'", "''")
        VRemarks = Replace(Trim(TxtRemarks.Text), "'", "''")

        ' Val of the empty VBlank gives 0, so RefId is written as 0 and RefName as blank.
        VRefId = Val(VBlank)
        VRefName = Trim(VBlank)

        VDeliveryPlace = Replace(Trim(TxtDelvPlace.Text), "'", "''")
        VFCode = Replace(Trim(TxtPartyCode.Text), "'", "''")
        VFName = Replace(Trim(TxtPartyName.Text), "'", "''")
        ' BillTo is "G" only when the member is inactive ("N") and MemKitId_ is 1. Every other
        ' combination gives "R".
        If Trim(UCase(MemActiveStatus_)) = "N" And Val(MemKitId_) = 1 Then VBillTo = "G" Else VBillTo = "R"
        VBillFor = "RB"
        VFormNo = Val(TxtFormNo.Text)

        'Get Bill Prefix Core No.
        Dim VTblName As String = "TrnBillMain"
        Dim VComputerName As Object = ""
        Dim VChkGenBillNo As Object = ""
        Dim VGenBillNoPrefix As Object = ""
        Dim ChkStr As String = ""
        ' For example, CompPrefix "AB", SoldBy "S1" and FBillYearPrefix "24" give "AB/S1/TI/24".
        VGenBillNoPrefix = Trim(CompPrefix) & "/" & Trim(SoldBy) & "/TI/" & Trim(FBillYearPrefix)

        ' ChkStr is empty here, so the numbering condition limits the max lookups to this
        ' financial session and this seller. It is reused as the WHERE clause of both subqueries
        ' below.
        VChkGenBillNo = "FSessId=" & Val(FSessId) & " And SoldBy='" & Trim(SoldBy) & "'" & ChkStr

        'Get New Bill Number
        If Trim(VChkGenBillNo) = "" Then
            MsgBox("Found Generate Bill No Condition Blank!!!", MsgBoxStyle.Critical, "Blank!!!")
            Exit Sub
        End If
        ' VGetMaxNo supplies both the UserSBillNo number and the zero padding of the user bill
        ' number.
        Dim VGetMaxNo As String = GenerateMaxCode(VTblName, "UserSBillNo", 1, "", "", False, "", "", "", "", "", "", "", VChkGenBillNo)

        ' The padding depends on how many characters VGetMaxNo has. "7" gives ".../007", "42"
        ' gives ".../042", and "123" or longer gets no padding because VComputerName stays empty.
        If Len(VGetMaxNo) = 1 Then
            VComputerName = "00"
        ElseIf Len(VGetMaxNo) = 2 Then
            VComputerName = "0"
        End If
        ' This user bill number is fully computed here and written as the quoted UserBillNo value.
        Dim VBillNoPrefix As String = Trim(VGenBillNoPrefix) & "/" & VComputerName & Val(VGetMaxNo)

        'Get New UserBill Number
        If Trim(VChkGenBillNo) = "" Then
            MsgBox("Found Generate Bill No Condition Blank!!!", MsgBoxStyle.Critical, "Blank!!!")
            Exit Sub
        End If
        ' BillNo is not computed here. It is a subquery the server runs during the insert:
        ' Max(SBillNo)+1, or 1 when the session has no bills. For example, a max of 41 gives the
        ' prefix, the padding from VGetMaxNo, and "42".
        VBillNo = "(Select '" & Trim(VGenBillNoPrefix) & "/" & VComputerName & "'+ Cast((Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & VTblName & " Where " & VChkGenBillNo & ") as Varchar))"
        ' SBillNo is the same server-side number as a bare numeric subquery, placed unquoted in
        ' each row.
        VSBillNo = "(Select Case When Max(SBillNo) Is Null Then 1 Else Max(SBillNo)+1 End From " & VTblName & " Where " & VChkGenBillNo & ")"

        ' A party group id of 0 or blank is stored as "-1".
        If Val(TxtPartyGroupId.Text) = 0 Then VGroupId = "-1" Else VGroupId = Val(TxtPartyGroupId.Text)
        Dim VGroupUser_Group_Id As String = Val(LoginGroupId)
        ' The group prefix is written twice per row, into both the CType and FType columns.
        VGroupPrefix = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(VGroupId) & "", "", "Prefix", "-1")

        'Check Party Code & Name 
        If Not TxtPartyName.Visible = True Then
            VPartyCode = Trim(SoldBy)
            VPartyName = Trim(SoldBy_Name)
        Else
            VPartyCode = Trim(TxtPartyCode.Text)
            VPartyName = Trim(TxtPartyName.Text)
        End If

        ' This Try covers building, running and printing. Any failure before the reset leaves the
        ' grid and totals on screen.
        Try
            'Insert into Master Table
            Dim VTotalBVValue As String = "0"
            Dim VTotalCVValue As String = "0"
            Dim VTotalPVValue As String = "0"
            Dim VTotalRPValue As String = "0"
            Dim VTotalCommssnValue As String = "0"
            Dim VTotalQty As String = "0"
            Dim VAmount As String = "0"
            Dim VTaxAmount As String = "0"
            Dim VRndingOff As String = "0"
            Dim VTotalAmt As String = "0"
            Dim VCashDiscPer As String = "0"
            Dim VCashDiscAmt As String = "0"
            Dim VNetPayable As String = "0"
            Dim VWalletAmt As String = "0"
            Dim VBTransfer As String = "N"
            Dim VTotalFPoint As String = "0"
            Dim VDP1 As String = "0"
            Dim VVoucherAmt As String = "0"
            Dim VIsKitBV As String = "N"
            Dim VItemType As String = "N"
            Dim VTotalTaxAmt As String = "0"
            Dim VTotalDiscAmt As String = "0"

            ' Bill totals come from the footer boxes, and each is repeated on every detail row.
            ' Empty boxes become 0 through Val.
            VTotalTaxAmt = Val(TxtTotalTaxAmt.Text)
            VTotalDiscAmt = Val(TxtTradeDisc.Text)
            VTotalBVValue = Val(TxtTotalBV.Text)
            VTotalCVValue = Val(TxtTotalCV.Text)
            VTotalPVValue = Val(TxtTotalPV.Text)
            VTotalRPValue = Val(TxtTotalRP.Text)
            VTotalCommssnValue = Val(TxtTotalCommssn.Text)
            VTotalQty = Val(TxtTotalQty.Text)
            VAmount = Val(TxtAmount.Text)
            VTaxAmount = Val(TxtTotalTaxAmt.Text)
            VRndingOff = Val(TxtRndOff.Text)
            VTotalAmt = Val(TxtTotalAmount.Text)
            VCashDiscPer = Val(TxtCashDiscPer.Text)
            VCashDiscAmt = Val(TxtCashDiscAmt.Text)
            VNetPayable = Val(TxtNetPayable.Text)
            VTotalFPoint = Val(TxtTotalFPoint.Text)
            VTotalVDisc = Val(TxtTotalVDiscount.Text)
            VVoucherAmt = Val(TxtVoucherAmt.Text)
            ' TotalDiscountAmt is trade discount plus cash discount. For example, 50 and 20 give
            ' 70.
            Dim VTotalVAmt As String = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            VRecvAmt = Val(TxtRecvAmt.Text)
            VRetrnAmt = Val(LblRetToCust.Text)
            VWalletAmt = Val(TxtWalletAmt.Text)

            'Insert From Detail
            For i = 1 To GridData.Rows - 1
                ' Row 0 is skipped by the loop start, and any row without a product id is skipped
                ' here, so blank grid lines add nothing.
                If Trim(GridData.Cell(i, ClmNo_ProdId).Text) <> "" Then
                    Dim VProdId As String = ""
                    Dim VProductName As String = ""
                    Dim VRate As String = "0"
                    Dim VMRP As String = "0"
                    Dim VDP As String = "0"
                    Dim VBarCode As String = ""
                    Dim VBatchNo As String = ""
                    Dim VQty As String = "0"
                    Dim VDiscPer As String = "0"
                    Dim VDiscAmt As String = "0"
                    Dim VDiscValue As String = "0"
                    Dim VNetAmount As String = "0"
                    Dim VLineAmount As String = "0"
                    Dim VTaxPer As String = ""
                    Dim VTaxAmt As String = "0"
                    Dim VFreeQty As String = "0"
                    Dim VFreeDisAmt As String = "0"
                    Dim VBV As String = "0"
                    Dim VCV As String = "0"
                    Dim VPV As String = "0"
                    Dim VRp As String = "0"
                    Dim VBvValue As String = "0"
                    Dim VCVValue As String = "0"
                    Dim VPVValue As String = "0"
                    Dim VRpValue As String = "0"
                    Dim VProdCommssn As String = "0"
                    Dim VCommssnAmt As String = "0"
                    ' TaxType_, IsKit_ and ProdType_ are form-level fields shared with the product
                    ' lookup. They are overwritten for each row and keep the last saved row's
                    ' values afterwards.
                    TaxType_ = ""
                    Dim VFPoint As String = "0"
                    Dim VVDiscount As String = "0"
                    Dim VVDiscountValue As String = "0"
                    VDP1 = "0"
                    Dim VFPointValue As String
                    Dim VPrepProdCommssn As String
                    Dim VUserBillNoStr As String

                    ' Text cells are read through Text with quotes doubled. Numeric cells are read
                    ' through DoubleValue, so they enter the SQL as plain numbers.
                    VProdId = Replace(Trim(GridData.Cell(i, ClmNo_ProdId).Text), "'", "''")
                    VProductName = Replace(Trim(GridData.Cell(i, 2).Text), "'", "''")
                    VMRP = Trim(GridData.Cell(i, 3).DoubleValue)
                    VDP = Trim(GridData.Cell(i, 4).DoubleValue)
                    VRate = Trim(GridData.Cell(i, 5).DoubleValue)
                    VBatchNo = Replace(Trim(GridData.Cell(i, ClmNo_BatchNo).Text), "'", "''")
                    VBarCode = Replace(Trim(GridData.Cell(i, 7).Text), "'", "''")
                    VBV = Trim(GridData.Cell(i, 8).DoubleValue)
                    VCV = Trim(GridData.Cell(i, 9).DoubleValue)
                    VPV = Trim(GridData.Cell(i, 10).DoubleValue)
                    VRp = Trim(GridData.Cell(i, 11).DoubleValue)
                    VFPoint = Trim(GridData.Cell(i, 12).DoubleValue)
                    VQty = Trim(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                    VBvValue = Trim(GridData.Cell(i, 14).DoubleValue)
                    VCVValue = Trim(GridData.Cell(i, 15).DoubleValue)
                    VPVValue = Trim(GridData.Cell(i, 16).DoubleValue)
                    VRpValue = Trim(GridData.Cell(i, 17).DoubleValue)
                    VFPointValue = Trim(GridData.Cell(i, 18).DoubleValue)
                    VVDiscount = Trim(GridData.Cell(i, 19).DoubleValue)
                    VVDiscountValue = Trim(GridData.Cell(i, 20).DoubleValue)
                    VDiscPer = Trim(GridData.Cell(i, 21).DoubleValue)
                    VDiscAmt = Trim(GridData.Cell(i, 22).DoubleValue)
                    VProdCommssn = Trim(GridData.Cell(i, 23).DoubleValue)
                    VCommssnAmt = Trim(GridData.Cell(i, 24).DoubleValue)
                    VNetAmount = Trim(GridData.Cell(i, 25).DoubleValue)
                    VLineAmount = Trim(GridData.Cell(i, 26).DoubleValue)
                    TaxType_ = UCase(Trim(GridData.Cell(i, 27).Text))
                    VTaxPer = Trim(GridData.Cell(i, 28).DoubleValue)
                    VTaxAmt = Trim(GridData.Cell(i, 29).DoubleValue)
                    VPrepProdCommssn = Trim(GridData.Cell(i, 30).DoubleValue)
                    VDP1 = Trim(GridData.Cell(i, 31).DoubleValue)
                    VDiscValue = Val(VDiscAmt)
                    ' OfferUID is later passed through Val, so a non-numeric offer id is stored as
                    ' 0.
                    VOfferUID = Trim(GridData.Cell(i, ClmNo_OfferUID).Text)
                    IsKit_ = Trim(UCase(GridData.Cell(i, ClmNo_IsKit).Text))
                    ProdType_ = Trim(UCase(GridData.Cell(i, ClmNo_ProdTye).Text))
                    VIsKitBV = IsKit_

                    ' Supplies two values in a row, the unquoted number for UserSBillNo and the
                    ' quoted prefix for UserBillNo. They are the same on every line of the bill.
                    VUserBillNoStr = "" & Trim(VGetMaxNo) & ",'" & Trim(VBillNoPrefix) & "'"

                    'Add Query in Bunch
                    If VDetailSql <> "" Then VDetailSql = VDetailSql & " UNION ALL "
                    ' Values must stay in the exact order of the INSERT column list. This block
                    ' fills IDType through FormNo. SBillNo and BillNo go in unquoted as
                    ' subqueries, and most numbers are quoted.
                    VDetailSql = VDetailSql & "SELECT '" & Trim(UCase(VIDType)) & "'," &
                    Val(FSessId) & "," &
                    Val(SessId) & "," &
                    VUserBillNoStr & "," &
                    Trim(VSBillNo) & "," &
                    Trim(VBillNo) & ",'" &
                    Trim(VRefNo) & "','" &
                    Format(DTPDate.Value, "dd-MMM-yyyy") & "','" &
                    Trim(VGroupPrefix) & "','" &
                    Trim(SoldBy) & "','" &
                    Trim(SoldBy) & "','" &
                    Trim(VGroupPrefix) & "','" &
                    Trim(VFCode) & "','" &
                    Trim(VFName) & "','" &
                    Val(VGroupUser_Group_Id) & "','" &
                    If(VChqNo = "", "0", Trim(VChqNo).Replace("'", "''")) & "','" &
                    If(VChqDate = VDate, Format(Get_ServerDate(), "dd-MMM-yyyy"), Format(CDate(VChqDate), "dd-MMM-yyyy")) & "','" &
                    Val(VChqAmt) & "','" &
                    Trim(VChqBankCode) & "','" &
                    Trim(VChqBankName) & "','" &
                    Val(VFormNo) & "',"

                    ' Fills TotalTaxAmount through DispatchTo. VBTransfer's "N" fills both
                    ' BvTransfer and DispatchStatus, and the unquoted GetDate() fills LRDate.
                    VDetailSql = VDetailSql & "'" & Val(VTotalTaxAmt) & "','" &
                    Val(VBlank) & "','" &
                    Val(VTotalDiscAmt) & "','" &
                    Val(VBlank) & "','" &
                    Val(VTotalBVValue) & "','" &
                    Val(VTotalCVValue) & "','" &
                    Val(VTotalPVValue) & "','" &
                    Val(VTotalRPValue) & "','" &
                    Val(VNetPayable) & "','" &
                    Val(VAmount) & "','" &
                    Val(VRndingOff) & "','" &
                    Val(VWalletAmt) & "','" &
                    Trim(VPayMode_Str) & "','" &
                    Trim(VBTransfer) & "','" &
                    Trim(VRemarks) & "','" &
                    Trim(VBTransfer) & "','" &
                    Val(VBlank) & "'," &
                    Trim(VDate) & ",'" &
                    Trim(VBlank) & "','" &
                    Trim(VBlank) & "',"

                    ' Fills FreightType through ReceiverIDProof. Note that VTrnType "R" lands in
                    ' IsReceive, VTotalVAmt in TotalDiscountAmt, and VTotalVDisc in VDiscountAmt.
                    VDetailSql = VDetailSql & "'" & Trim(VBlank) & "','" &
                    Val(VBlank) & "','" &
                    Trim(VBlank) & "','" &
                    Trim(VBlank) & "','" &
                    Val(VRefId) & "','" &
                    Trim(VRefName) & "','" &
                    Trim(VJType) & "','" &
                    Val(VBlank) & "','" &
                    Trim(UCase(VBillTo)) & "','" &
                    Val(PSessId) & "','" &
                    Trim(VBillFor) & "','" &
                    Trim(VBlank) & "','" &
                    Trim(VTrnType) & "','" &
                    Trim(VIsCredit) & "','" &
                    Trim(VBillType) & "','" &
                    Val(VTotalVAmt) & "','" &
                    Val(VTotalVDisc) & "','" &
                    Val(VBlank) & "','" &
                    Trim(VBlank) & "','" &
                    Val(VBlank) & "','" &
                    Trim(VBlank) & "',"

                    ' Fills TotalFPoint through DiscountAmt. MAC_Address goes into UID, and the
                    ' voucher amount into DiscountAmt.
                    VDetailSql = VDetailSql & "'" & Val(VTotalFPoint) & "','" &
                    Val(VTotalQty) & "','" &
                    Val(VTotalCommssnValue) & "','" &
                    Val(VBlank) & "','" &
                    Val(VRecvAmt) & "','" &
                    Val(VRetrnAmt) & "','" &
                    Val(UserId) & "','" &
                    Trim(LoginUserNm) & "','" &
                    Trim(VVersion) & "','" &
                    Val(VCashDiscPer) & "','" &
                    Val(VCashDiscAmt) & "','" &
                    Trim(VPayMode_Prefix) & "','" &
                    Trim(VDeliveryPlace) & "','" &
                    Trim(VPayDtlStr) & "','" &
                    Trim(MAC_Address) & "','" &
                    Val(VVoucherAmt) & "',"

                    ' From here the values are per line: ProductId through TaxType.
                    VDetailSql = VDetailSql & "'" & Trim(VProdId) & "','" &
                    Trim(VProductName) & "','" &
                    Trim(VBatchNo) & "','" &
                    Trim(VBarCode) & "','" &
                    Val(VQty) & "','" &
                    Val(VMRP) & "','" &
                    Val(VDP) & "','" &
                    Val(VRate) & "','" &
                    Val(VBV) & "','" &
                    Val(VBvValue) & "','" &
                    Val(VCV) & "','" &
                    Val(VCVValue) & "','" &
                    Val(VPV) & "','" &
                    Val(VPVValue) & "','" &
                    Val(VRp) & "','" &
                    Val(VRpValue) & "','" &
                    Replace(Trim(VIsKitBV), "'", "''") & "','" &
                    Replace(Trim(TaxType_), "'", "''") & "',"

                    ' Fills Tax through CommRecvdAmt, closing the row. DImported gets "N" from
                    ' VBTransfer, and CommRecvdAmt comes from the label, not the grid.
                    VDetailSql = VDetailSql & "'" & Val(VTaxPer) & "','" &
                    Val(VTaxAmt) & "','" &
                    Val(VDiscPer) & "','" &
                    Val(VDiscAmt) & "','" &
                    Val(VNetAmount) & "','" &
                    Trim(VBlank) & "','" &
                    Trim(VBTransfer) & "','" &
                    Trim(VBlank) & "','" &
                    Trim(VBlank) & "','" &
                    Trim(VItemType) & "','" &
                    Val(VVDiscount) & "','" &
                    Val(VVDiscountValue) & "','" &
                    Val(VFPoint) & "','" &
                    Val(VFPointValue) & "','" &
                    Val(VProdCommssn) & "','" &
                    Val(VCommssnAmt) & "','" &
                    Val(VDP1) & "','" &
                    Val(VOfferUID) & "','" &
                    Replace(Trim(UCase(IsKit_)), "'", "''") & "','" &
                    Replace(Trim(UCase(ProdType_)), "'", "''") & "','" &
                    Val(VCommssnRecvdOnSalePer) & "','" &
                    Val(LblCommssnRecvdAmt.Text) & "'"
                End If
            Next

            ' The payment-mode statements get the same BillNo and SBillNo subquery text, so they
            ' lead the batch, ahead of the detail insert.
            Sql = Gen_PayMode_Query(VBillNo, VSBillNo, VBillType)

            'Query for Detail Insert
            Sql = Sql & ";INSERT INTO " & Tbl_Nm & "(IDType,FSessId,SessId,UserSBillNo,UserBillNo,SBillNo,BillNo,RefNo,BillDate,CType,SoldBy,BillBy,FType,FCode,PartyName,SupplierId,ChDDNo,ChDate," &
                   "ChAmt,BankCode,BankName,FormNo,TotalTaxAmount,TotalSTaxAmount,TotalDiscount,TotalKitBvValue,TotalBvValue,TotalCVValue,TotalPVValue,TotalRPValue,NetPayable,TotalAmount,RndOff,CardAmount,PayMode," &
                   "BvTransfer,Remarks,DispatchStatus,LR,LRDate,TransporterName,DispatchTo,FreightType,FreightAmt,Series,Scratch,RefId,RefName,JType,Unit,BillTo,PSessId,BillFor,DcNo,IsReceive,IsCredit,BillType,TotalDiscountAmt,VDiscountAmt," &
                   "ReceiverID,ReceiverName,ReceiverMNo,ReceiverIDProof,TotalFPoint,TotalQty,CommssnAmt,CashReward,RecvAmount,ReturnToCustAmt,UserId,UserName,Version,CashDiscPer,CashDiscAmount,PayPrefix,DelvPlace,PaymentDtl,UID,DiscountAmt," &
                   "ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,BVValue,CV,CVValue,PV,PVValue,RP,RPValue,IsKitBV,TaxType,Tax,TaxAmount,DiscountPer,Discount,NetAmount,DSeries,DImported,IMEINo,BNo,ItemType," &
                   "VDiscount,VDiscountValue,FPoint,FPointValue,ProdCommssn,ProdCommssnAmt,DP1,OfferUID,IsKit,ProdType,CommRecvdPer,CommRecvdAmt)"

            ' The joined SELECT rows complete the INSERT statement.
            Sql = Sql & VDetailSql

            'Add Transaction Begin.
            Sql = Add_SqlTransaction(Sql)
            ' Everything, payment statements and detail rows alike, is sent in this one call. An
            ' exception here skips the success message and the reset.
            MyWs.FireQuery(Sql, DsnName, UserName, Passw)
            MsgBox("Bill Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")

            'Print Option after Generating Invoice
            If MsgBox("Do you want to Print Bill?", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                Try
                    ' The real BillNo was built by the server inside the query, so it is fetched
                    ' back using the MAC_Address value stored in each row's UID.
                    Dim LastBillNo As String = Get_LastBillNo(MAC_Address, "", False)
                    If Trim(LastBillNo) = "" Then MsgBox("Bill Not Found.", MsgBoxStyle.Critical, "Sorry!!!") Else Print_Bill(Trim(LastBillNo), False, False, 0, False, False)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")
                End Try
            End If

            ' Grid rows are cleared, and because Clear_WidOut_IDDtl is False, the reference, party
            ' and form number boxes are emptied too.
            Reset_Form(True, False)
        Catch ex As Exception
            ' On failure nothing is reset, so the bill can be corrected and saved again from the
            ' reference box.
            MsgBox(ex.Message)
            MsgBox("Bill Not Saved!!!", MsgBoxStyle.Critical, "Not Saved!!!")
            TxtRefNo.SelectAll() : TxtRefNo.Focus()
        End Try

    End Sub

End Class
