#Region "Imports"

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports VelraTecDataAccess.clsDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

#End Region

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Function To Prepare Payment Mode Entry Query"

#Region "Function To Prepare Payment Mode Entry Query"
    ''' <summary>
    ''' Builds one batch of SQL text that records how a discount bill was paid, reading every value
    ''' straight from the form's checkboxes, amount boxes, bank combos and date pickers. Each
    ''' qualifying tender appends one insert into TrnPayModeDetail, joined to the rest by
    ''' semicolons. Bank, cheque, DD, card, voucher, wallet and credit each need their checkbox
    ''' ticked and a positive amount, while cash needs only a positive amount. Voucher and wallet
    ''' also append a negative row to M_CouponSalesdetail. The function has no As clause, so it
    ''' returns an Object that holds the batch string, or Nothing when no tender qualified.
    ''' </summary>
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)
        ' Stays Nothing unless at least one statement is appended, so callers must test for
        ' Nothing rather than for an empty string.
        Dim PayModeQueryFinal As Object = Nothing
        Dim PayModeQuery As String = ""
        Dim Narration_ As String = ""
        ' This is the bill total, written as BillAmt on every row, while each row's Amount is only
        ' that tender's share. For example, a 1000 bill paid 600 in cash and 400 by card gives two
        ' rows, both with BillAmt 1000. Val turns non-numeric text into 0.
        Dim Amount_ As Double = Val(TxtTotalAmount.Text)

        ''Entry Narration
        Narration_ = Replace(Trim(TxtNarration.Text), "'", "''")

        'Entry In Bank Pay Mode
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then
            ' Bank is the first branch, so it has no leading semicolon, and it is the only row
            ' that also fills AcNo and IFSCode. ChqDDNo is 0 and ChqDDDate is NULL. PayPrefix and
            ' PayMode come from the checkbox's AccessibleName and Tag. SBillNo_ and BillNo_ are
            ' spliced in without quotes, so they must already be numeric text.
            PayModeQuery = PayModeQuery & " Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType,AcNo,IFSCode) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxBank.AccessibleName & "', '" & ChkBxBank.Tag & "', '" & 0 & "', " & _
                           " NULL,'" & Val(CmbBank.SelectedValue) & "','" & Replace(Trim(CmbBank.Text), "'", "''") & "', " & _
                           " '" & Val(TxtBankAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "','" & Replace(Trim(TxtAcNo.Text), "'", "''") & "','" & Replace(Trim(TxtIFSCCode.Text), "'", "''") & "' "
        End If

        'Entry in Chq Pay Mode
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            ' Cheque rows store the cheque number and the cheque date formatted as dd-MMM-yyyy.
            ' BankCode and BankName come from CmbChqBank, not CmbBank.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxChq.AccessibleName & "', '" & ChkBxChq.Tag & "', '" & Replace(TxtChqNo.Text, "'", "''") & "', " & _
                           " '" & Format(DTPChq.Value, "dd-MMM-yyyy") & "','" & Val(CmbChqBank.SelectedValue) & "','" & Replace(Trim(CmbChqBank.Text), "'", "''") & "', " & _
                           " '" & Val(TxtChqAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        'Entry in DD Pay Mode
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then
            ' Built like the cheque row but from the DD controls (TxtDDNo, DTPDD, CmbDDBank), so
            ' each instrument keeps its own number, date and bank.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxDD.AccessibleName & "', '" & ChkBxDD.Tag & "', '" & Replace(TxtDDNo.Text, "'", "''") & "', " & _
                           " '" & Format(DTPDD.Value, "dd-MMM-yyyy") & "','" & Val(CmbDDBank.SelectedValue) & "','" & Replace(Trim(CmbDDBank.Text), "'", "''") & "', " & _
                           " '" & Val(TxtDDAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        'Entry in Dr-Cr Pay Mode
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then
            ' The card row adds the CardNo column and fills it from TxtDrCrCardNo. It sets
            ' BankCode to '0' and BankName to empty, and leaves the date NULL.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxDrCrCard.AccessibleName & "', '" & ChkBxDrCrCard.Tag & "', '" & 0 & "', " & _
                           " NULL,'" & Replace(TxtDrCrCardNo.Text, "'", "''") & "' ,'0','', " & _
                           " '" & Val(TxtCrDrAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        'Entry in Voucher Pay Mode
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then
            ' The voucher row stores zeros for the instrument and card fields. The coupon row that
            ' follows writes the voucher amount negated, so a 250 voucher becomes Amount '-250'.
            ' That coupon row has AType 'V', uses TxtFormNo, TxtPartyCode and the bill date from
            ' DTPDate, and puts the unquoted BillNo_ in RefNo.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxVoucher.AccessibleName & "', '" & ChkBxVoucher.Tag & "', '" & 0 & "', " & _
                           " NULL,'" & 0 & "' ,'0','', " & _
                           " '" & Val(TxtVoucherAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            'Update Sales Table
            PayModeQuery = PayModeQuery & " ;INSERT INTO M_CouponSalesdetail(FSessID,SessID,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessId,EntryType) VALUES (" & _
                           "'" & Val(FSessId) & "','" & Val(SessId) & "','" & Val(TxtFormNo.Text) & "','-" & Val(TxtVoucherAmt.Text) & "'," & Trim(BillNo_) & ",'" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "','M','Point value deducted through Discount Billing.','V','" & Val(UserId) & "','" & Val(DSessId) & "','" & Trim(UCase("I")) & "')"

        End If

        'Entry in Wallet Pay Mode
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            ' The wallet row has the same shape as the voucher row. Its paired coupon row also
            ' negates the amount, but it is tagged AType 'W' and carries a wallet remark, which
            ' keeps voucher and wallet deductions apart in M_CouponSalesdetail.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxWallet.AccessibleName & "', '" & ChkBxWallet.Tag & "', '" & 0 & "', " & _
                           " NULL,'" & 0 & "' ,'0','', " & _
                           " '" & Val(TxtWalletAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "

            'Update Sales Table
            PayModeQuery = PayModeQuery & " ;INSERT INTO M_CouponSalesdetail(FSessID,SessID,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessId,EntryType) VALUES (" & _
                           "'" & Val(FSessId) & "','" & Val(SessId) & "','" & Val(TxtFormNo.Text) & "','-" & Val(TxtWalletAmt.Text) & "'," & Trim(BillNo_) & ",'" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "','M','Purchase Through Repurchase Wallet.','W','" & Val(UserId) & "','" & Val(DSessId) & "','" & Trim(UCase("I")) & "')"          'End of Update Sales Table

        End If

        'Entry in Credit Pay Mode
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            ' The credit row records only the amount and adds nothing to the coupon table.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " '" & ChkBxCredit.AccessibleName & "', '" & ChkBxCredit.Tag & "', '" & 0 & "', " & _
                           " NULL,'" & 0 & "' ,'0','', " & _
                           " '" & Val(TxtCreditAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        'Entry in Cash Pay Mode
        If Val(TxtCashAmt.Text) > 0 Then
            ' Cash has no checkbox. Any positive TxtCashAmt adds a row with the fixed prefix 'C'
            ' and mode 'Cash' rather than values from a control's AccessibleName and Tag.
            PayModeQuery = PayModeQuery & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " & _
                           " 'C', 'Cash', '" & 0 & "', " & _
                           " NULL,'" & 0 & "' ,'0','', " & _
                           " '" & Val(TxtCashAmt.Text) & "','" & Val(Amount_) & "','" & Trim(Narration_) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        ' An empty string here means every tender failed its check, for example all amounts being
        ' zero, so the result is left as Nothing.
        If PayModeQuery <> "" Then
            PayModeQueryFinal = PayModeQuery
        End If

        Return PayModeQueryFinal

    End Function

#End Region
#End Region

End Class
