Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Builds one SQL batch that records how a repurchase bill was paid, with one TrnPayModeDetail
    ''' row for each payment mode whose box is ticked and whose amount reads above zero. Cash needs
    ''' only a positive amount. The method runs nothing; it hands the text to the caller. SBillNo_
    ''' and BillNo_ go into the SQL without quotes, so they must already be text the database reads
    ''' as a value, such as a number. BillType_ is upper-cased and quoted.
    ''' </summary>
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)
        ' Val reads the leading number of the text and gives 0 for blank text. Every row gets this
        ' same bill total, while Amount carries only its own mode's share. For example, a bill of
        ' 1000 paid as 600 cash and 400 by card gives two rows: Amount 600 and Amount 400, each
        ' with BillAmt 1000.
        Dim Total As Double = Val(TxtTotalAmount.Text)
        ' Rtn stays Nothing unless some statement is built. Narration stays empty, so every row
        ' except the credit row writes a blank narration. Sql collects the whole batch, and Sql1
        ' holds one statement at a time.
        Dim Rtn = Nothing, Narration As String = "", Sql As String = "", Sql1 As String = ""

        ' A ticked box with a zero or blank amount adds nothing, and every block below uses the
        ' same test.
        If (ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0) Then
            ' The bank row alone writes AcNo and IFSCode, and it alone has no leading semicolon
            ' because it comes first. Each row takes PayPrefix from its check box's AccessibleName
            ' and PayMode from its Tag, so those designer properties decide how the mode is
            ' labelled. ChqDDNo is '0' and ChqDDDate is NULL. BankCode is the numeric value of the
            ' list selection, and BankName is its shown text. Typed or user names have single
            ' quotes doubled so they fit inside the SQL literals.
            Sql1 = " Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType," & _
                   "AcNo,IFSCode) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxBank.AccessibleName & "', '" & ChkBxBank.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & Val(CmbBank.SelectedValue) & "','" & Trim(Replace(CmbBank.Text, "'", "''")) & "', " & " '" & Val(TxtBankAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "','" & Trim(Replace(TxtAcNo.Text, "'", "''")) & "','" & Trim(Replace(TxtIFSCCode.Text, "'", "''")) & "' "
            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' Cheque rows carry the typed cheque number and the picker's date formatted as day,
        ' abbreviated month and four-digit year, with month names from the current culture. The
        ' leading " ;" separates this statement from whatever was appended before it.
        If (ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxChq.AccessibleName & "', '" & ChkBxChq.Tag & "', '" & Replace(TxtChqNo.Text, "'", "''") & "', " & " '" & Format(DTPChq.Value, "dd-MMM-yyyy") & "','" & Val(CmbChqBank.SelectedValue) & "','" & Trim(Replace(CmbChqBank.Text, "'", "''")) & "', " & " '" & Val(TxtChqAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' The DD block mirrors the cheque block, using its own number box, date picker, bank list
        ' and amount.
        If (ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxDD.AccessibleName & "', '" & ChkBxDD.Tag & "', '" & Replace(TxtDDNo.Text, "'", "''") & "', " & " '" & Format(DTPDD.Value, "dd-MMM-yyyy") & "','" & Val(CmbDDBank.SelectedValue) & "','" & Trim(Replace(CmbDDBank.Text, "'", "''")) & "', " & " '" & Val(TxtDDAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' Card rows add the CardNo column from the card number box. ChqDDNo stays '0', ChqDDDate
        ' NULL, BankCode '0' and BankName empty, since no bank is chosen for a card.
        If (ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxDrCrCard.AccessibleName & "', '" & ChkBxDrCrCard.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & Replace(TxtDrCrCardNo.Text, "'", "''") & "' ,'0','', " & " '" & Val(TxtCrDrAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' The voucher, wallet, coupon discount, EPP, cash back, F.P. voucher, credit and cash rows
        ' all share the card layout with CardNo fixed at '0'. They differ only in prefix, mode,
        ' amount source and, for credit, narration.
        If (ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxVoucher.AccessibleName & "', '" & ChkBxVoucher.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtVoucherAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If

        ' A wallet payment writes two statements: its pay-mode row, then a debit entry in
        ' M_CouponSalesdetail.
        If (ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxWallet.AccessibleName & "', '" & ChkBxWallet.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtWalletAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""

            ' The amount is prefixed with a minus sign, so a wallet payment of 250 is stored as
            ' -250, a deduction. RefNo takes BillNo_ unquoted, like the pay-mode rows. FormNo,
            ' party code and bill date come from the form, AType 'W' marks the wallet source, and
            ' the literal remark describes it.
            Sql = Sql & " ;INSERT INTO M_CouponSalesdetail(FSessID,SessID,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessID,EType) VALUES ('" & Val(FSessId) & "','" & Val(SessId) & "','" & Val(TxtFormNo.Text) & "','-" & Val(TxtWalletAmt.Text) & "'," & Trim(BillNo_) & ",'" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(Replace(TxtPartyCode.Text, "'", "''")) & "','M','Purchase Through Repurchase Wallet.','W','" & Val(UserId) & "','" & Val(DSessId) & "','I')"

        End If
        ' Coupon discount records only a pay-mode row; unlike wallet, it writes nothing to
        ' M_CouponSalesdetail.
        If (ChkBxCouponDisc.Checked = True And Val(TxtCouponAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxCouponDisc.AccessibleName & "', '" & ChkBxCouponDisc.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtCouponAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' The EPP row follows the shared layout, with its amount from the EPP box.
        If (ChkBxEPP.Checked = True And Val(TxtEPPAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxEPP.AccessibleName & "', '" & ChkBxEPP.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtEPPAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If
        ' The cash back row follows the shared layout, with its amount from the cash back box.
        If (ChkBxCashBack.Checked = True And Val(TxtCBAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxCashBack.AccessibleName & "', '" & ChkBxCashBack.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtCBAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If

        ' Like wallet, an F.P. voucher payment appends a coupon debit right after its pay-mode
        ' row.
        If (ChkBxFPVoucher.Checked = True And Val(TxtFPVoucherAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxFPVoucher.AccessibleName & "', '" & ChkBxFPVoucher.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtFPVoucherAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""

            ' This matches the wallet entry but uses AType 'P' and its own remark, so both sources
            ' share the table and are told apart by AType. An F.P. voucher of 100 is stored as
            ' -100.
            Sql = Sql & " ;INSERT INTO M_CouponSalesdetail(FSessID,SessID,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessID,EType) VALUES ('" & Val(FSessId) & "','" & Val(SessId) & "','" & Val(TxtFormNo.Text) & "','-" & Val(TxtFPVoucherAmt.Text) & "'," & Trim(BillNo_) & ",'" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(Replace(TxtPartyCode.Text, "'", "''")) & "','M','Purchase Through F.P.Voucher.','P','" & Val(UserId) & "','" & Val(DSessId) & "','I')"

        End If

        ' Credit is the only row whose Narration comes from the narration box, with quotes doubled
        ' like the other typed text.
        If (ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                   "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                   " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                   " '" & ChkBxCredit.AccessibleName & "', '" & ChkBxCredit.Tag & "', '" & 0 & "', " & " " & "NULL" & _
                   ",'" & 0 & "' ,'0','', " & " '" & Val(TxtCreditAmt.Text) & "','" & Val(Total) & "','" & Trim(Replace(TxtNarration.Text, "'", "''")) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If

        ' Cash has no check box, so any positive cash amount adds a row. PayPrefix 'C' and PayMode
        ' 'Cash' are written literally instead of read from a control. Being last, the cash
        ' statement ends the batch.
        If (Val(TxtCashAmt.Text) > 0) Then
            Sql1 = " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                           "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                           " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(Replace(SoldBy, "'", "''")) & "', " & _
                           " '" & "C" & "', '" & "Cash" & "', '" & 0 & "', " & " " & "NULL" & _
                           ",'" & 0 & "' ,'0','', " & " '" & Val(TxtCashAmt.Text) & "','" & Val(Total) & "','" & Trim(Narration) & "','" & Val(UserId) & "','" & Trim(Replace(LoginUserNm, "'", "''")) & "','" & Trim("v25.01.001") & "','" & Trim(Replace(UCase(BillType_), "'", "''")) & "' "

            Sql = Sql + Sql1
            Sql1 = ""
        End If

        ' An empty batch means no mode qualified, so Nothing is returned and callers must test for
        ' it before running the text.
        If (Not Sql = "") Then Rtn = Sql
        ' The function declares no return type, so the result comes back as Object. When not
        ' Nothing, it holds the statements joined by semicolons in the order the blocks appear
        ' above.
        Return Rtn
    End Function

End Class
