Imports System.Data.SqlClient
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form


#Region " FUNCTIONS  "


    ' Insert Party Bill Payment mode Detail
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)

        ' Every row of this bill stores the same total as BillAmt, next to its own Amount. For
        ' example, a 1000 bill paid 300 by bank and 700 in cash gives two rows. Both have BillAmt
        ' 1000, and their Amounts are 300 and 700.
        Dim TotAmt_ As Double
        ' InsertQry_BL collects the statements as they are built. InsertQry gets a copy after each
        ' block, so it ends up holding the whole batch, or stays empty when no mode applies.
        Dim InsertQry, InsertQry_BL As String
        ' Val reads a blank or non-numeric total as 0, and that 0 then goes into every row.
        TotAmt_ = Val(TxtTotalAmount.Text)

        InsertQry = ""
        InsertQry_BL = ""

        'From TrnEditPayModeDetail
        Dim Narration As String
        ' Quotes are doubled so the narration can sit inside a single-quoted SQL literal. The same
        ' narration goes into every row of the bill.
        Narration = Replace(Trim(TxtNarration.Text), "'", "''")
        'Narration Applied From here In Party Bill Pass PayMode Detail Table,

        'If Bank 
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then

            ' Bank is built first and assigns rather than appends, so any earlier text in
            ' InsertQry_BL is replaced. It is the only row that fills AcNo and IFSCode, and it
            ' stores '0' as ChqDDNo and NULL as ChqDDDate. SBillNo_ and BillNo_ are placed without
            ' quotes, so they must already be numeric text.
            InsertQry_BL = " INSERT INTO TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType,AcNo,IFSCode)  " & _
                           "SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                           " '" & ChkBxBank.AccessibleName & "', '" & ChkBxBank.Tag & "', '" & 0 & "', " & _
                           " " & "NULL" & ",'" & Val(CmbBank.SelectedValue) & "','" & Replace(Trim(CmbBank.Text), "'", "''") & "', " & _
                           " '" & Val(TxtBankAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
                           Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "','" & _
                           Replace(Trim(TxtAcNo.Text), "'", "''") & "','" & Replace(Trim(TxtIFSCCode.Text), "'", "''") & "' "

            ' The copy follows every block, so InsertQry always matches the latest InsertQry_BL.
            InsertQry = InsertQry_BL

        End If

        'If Cheque 
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then

            ' Each later block appends with a leading " ;" so the statements run as one batch.
            ' When bank is not used, the text therefore starts with that separator. The cheque row
            ' stores the cheque number with quotes doubled and the picker date as a dd-MMM-yyyy
            ' literal.
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
              " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
               " '" & ChkBxChq.AccessibleName & "', '" & ChkBxChq.Tag & "', '" & Replace(TxtChqNo.Text, "'", "''") & "', " & _
               " '" & Format(DTPChq.Value, "dd-MMM-yyyy") & "','" & Val(CmbChqBank.SelectedValue) & "','" & Replace(Trim(CmbChqBank.Text), "'", "''") & "', " & _
                " '" & Val(TxtChqAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
                Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        'If DD 
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then

            ' The DD row has the same shape as the cheque row, but takes its number, date and bank
            ' from the DD controls.
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
             " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
             " '" & ChkBxDD.AccessibleName & "', '" & ChkBxDD.Tag & "', '" & Replace(TxtDDNo.Text, "'", "''") & "', " & _
            " '" & Format(DTPDD.Value, "dd-MMM-yyyy") & "','" & Val(CmbDDBank.SelectedValue) & "','" & Replace(Trim(CmbDDBank.Text), "'", "''") & "', " & _
              " '" & Val(TxtDDAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
              Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        'If CrDrCard 
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then

            ' Card rows add the CardNo column, store BankCode '0' with an empty BankName, and use
            ' NULL for ChqDDDate. PayMode comes from the checkbox Tag and PayPrefix from its
            ' AccessibleName, both of which CmbCard_LostFocus sets from the card combo.
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
               " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                " '" & ChkBxDrCrCard.AccessibleName & "', '" & ChkBxDrCrCard.Tag & "', '" & 0 & "', " & _
              " " & "NULL" & ",'" & Replace(TxtDrCrCardNo.Text, "'", "''") & "' ,'0','', " & _
                 " '" & Val(TxtCrDrAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
              Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        'If Voucher Payment  added on 09-10-2024
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then

            ' Voucher, wallet and credit rows share one shape: ChqDDNo, CardNo and BankCode are
            ' '0', BankName is empty and ChqDDDate is NULL. Only the prefix, mode name and amount
            ' differ.
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
               " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                " '" & ChkBxVoucher.AccessibleName & "', '" & ChkBxVoucher.Tag & "', '" & 0 & "', " & _
              " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                 " '" & Val(TxtVoucherAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
              Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        'If Wallet Payment
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then

            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
               " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                " '" & ChkBxWallet.AccessibleName & "', '" & ChkBxWallet.Tag & "', '" & 0 & "', " & _
              " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                 " '" & Val(TxtWalletAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
              Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        'If Credit Payment
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then

            ' Rows are added in the order bank, cheque, DD, card, voucher, wallet, credit, cash.
            ' This puts wallet before credit, unlike the mode list that TxtBankAmt_TextChanged
            ' builds.
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
               " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                " '" & ChkBxCredit.AccessibleName & "', '" & ChkBxCredit.Tag & "', '" & 0 & "', " & _
              " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                 " '" & Val(TxtCreditAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
              Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            InsertQry = InsertQry_BL

        End If

        ''BY CASH
        If Val(TxtCashAmt.Text) > 0 Then

            'If Cash 
            InsertQry_BL = InsertQry_BL & " ;Insert Into TrnEditPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                 "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Replace(Trim(SoldBy), "'", "''") & "', " & _
                " 'C', 'Cash', '" & 0 & "', " & _
                " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                " '" & Val(TxtCashAmt.Text) & "','" & Val(TotAmt_) & "','" & Trim(Narration) & "','" & _
                Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "


            ' Cash has no checkbox. A row is written whenever TxtCashAmt is positive, with the
            ' fixed prefix C and mode Cash, the same values Generate_PayModeString uses.
            ' TxtCashAmt already holds the total less the other modes.
            InsertQry = InsertQry_BL

        End If

        ' If no mode, cash included, has a positive amount, the return value is never assigned.
        ' The function declares no return type, so it then yields Nothing.
        If Trim(InsertQry) <> "" Then

            ' Only the SQL text is returned; nothing is executed here.
            Gen_PayMode_Query = InsertQry
        End If

    End Function

#End Region



End Class
