Imports System.Data.SqlClient
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Generate Pay Mode"
    ''' <summary>
    ''' Builds a SQL batch that writes one TrnPayModeDetail row for each payment mode used on a
    ''' bill. Modes are taken in a fixed order: bank, cheque, DD, card, voucher, wallet, credit,
    ''' then cash. Each statement after the first is prefixed with ";", so the caller can run the
    ''' whole batch as one string. A mode counts only when its box is ticked and its amount is above
    ''' zero, which is the same test used by Generate_PayModeString and TxtBankAmt_TextChanged.
    ''' SBillNo_ and BillNo_ go into the SQL without quotes, so they must already be numeric text.
    ''' </summary>
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)
        Dim NetAmt As Double
        Dim Qry As Object
        Dim Gen_PayModeQry As String = ""
        Dim PostQrystr As String = ""
        ' Every row stores this full bill total as BillAmt, next to that row's own share in
        ' Amount.
        NetAmt = VAL(TxtTotalAmount.Text)
        ' The narration is escaped once here and reused in every statement.
        Gen_PayModeQry = Replace(Trim(TxtNarration.Text), "'", "''")

        'Entry Paymode
        If ChkBxBank.Checked = True And VAL(TxtBankAmt.Text) > 0 Then
            ' Only the bank row fills AcNo and IFSCode. ChqDDNo is '0' and ChqDDDate is NULL
            ' because a bank transfer has no instrument. This statement is assigned rather than
            ' appended, because it is the first one in the batch.
            PostQrystr = " Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType,AcNo,IFSCode) " & _
                   " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxBank.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxBank.Tag)) & "', '" & 0 & "', " & _
                                " " & "NULL" & ",'" & VAL(CmbBank.SelectedValue) & "','" & SqlStr(Trim(CmbBank.Text)) & "', " & _
                                " '" & VAL(TxtBankAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "','" & Trim(Replace(TxtAcNo.Text, "'", "''")) & "','" & Trim(Replace(TxtIFSCCode.Text, "'", "''")) & "' "
        End If
        ' Cheque rows carry the cheque number and the DTPChq date as dd-MMM-yyyy, with the bank
        ' taken from CmbChqBank. Val turns an empty SelectedValue into 0.
        If ChkBxChq.Checked = True And VAL(TxtChqAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                " '" & SqlStr(ChkBxChq.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxChq.Tag)) & "', '" & Replace(TxtChqNo.Text, "'", "''") & "', " & _
                " '" & Format(DTPChq.Value, "dd-MMM-yyyy") & "','" & VAL(CmbChqBank.SelectedValue) & "','" & SqlStr(Trim(CmbChqBank.Text)) & "', " & _
                " '" & VAL(TxtChqAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If
        ' DD rows follow the cheque layout but read the DD number, date and bank controls.
        If ChkBxDD.Checked = True And VAL(TxtDDAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxDD.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxDD.Tag)) & "', '" & Replace(TxtDDNo.Text, "'", "''") & "', " & _
                                " '" & Format(DTPDD.Value, "dd-MMM-yyyy") & "','" & VAL(CmbDDBank.SelectedValue) & "','" & SqlStr(Trim(CmbDDBank.Text)) & "', " & _
                                " '" & VAL(TxtDDAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If
        ' Card rows add a CardNo column filled from TxtDrCrCardNo. BankCode is '0' and BankName is
        ' empty.
        If ChkBxDrCrCard.Checked = True And VAL(TxtCrDrAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxDrCrCard.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxDrCrCard.Tag)) & "', '" & 0 & "', " & _
                                " " & "NULL" & ",'" & Replace(TxtDrCrCardNo.Text, "'", "''") & "' ,'0','', " & _
                                " '" & VAL(TxtCrDrAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If

        ' Voucher, wallet and credit rows share the card layout, with CardNo set to '0'. Only
        ' PayPrefix, PayMode and Amount differ between them.
        If ChkBxVoucher.Checked = True And VAL(TxtVoucherAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxVoucher.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxVoucher.Tag)) & "', '" & 0 & "', " & _
                                " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                                " '" & VAL(TxtVoucherAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If
        ' The wallet amount read here has already been capped at the available balance by
        ' TxtBankAmt_TextChanged.
        If ChkBxWallet.Checked = True And VAL(TxtWalletAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxWallet.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxWallet.Tag)) & "', '" & 0 & "', " & _
                                " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                                " '" & VAL(TxtWalletAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If
        If ChkBxCredit.Checked = True And VAL(TxtCreditAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                                " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "', " & _
                                " '" & SqlStr(ChkBxCredit.AccessibleName) & "', '" & SqlStr(Convert.ToString(ChkBxCredit.Tag)) & "', '" & 0 & "', " & _
                                " " & "NULL" & ",'" & 0 & "' ,'0','', " & _
                                " '" & VAL(TxtCreditAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If
        'CASH PAY
        If VAL(TxtCashAmt.Text) > 0 Then
            ' Cash has no checkbox. It is written whenever TxtCashAmt is above zero, using the
            ' literal prefix 'C' and the name 'Cash', as Generate_PayModeString does. For example,
            ' with a total of 1000 and bank at 300, cash is 700, so the batch holds a bank row and
            ' then a cash row, each with BillAmt 1000.
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " & _
                                      "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                              " SELECT '" & VAL(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & SqlStr(Trim(SoldBy)) & "',  'C', 'Cash', '" & 0 & "',  NULL,'" & 0 & "' ,'0','',  '" & VAL(TxtCashAmt.Text) & "','" & VAL(NetAmt) & "','" & Trim(Gen_PayModeQry) & "','" & VAL(ModuleFun.UserId) & "','" & SqlStr(Trim(ModuleFun.LoginUserNm)) & "','" & Trim("v25.01.001") & "','" & SqlStr(Trim(UCase(BillType_))) & "' "
        End If

        ' When no mode applies, PostQrystr stays empty, Qry is never assigned, and the function
        ' returns Nothing.
        If PostQrystr <> "" Then Qry = PostQrystr

        Return Qry

    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal. Nothing is returned
    ''' as an empty string, so the caller never has to test for it.
    ''' </summary>
    Private Function SqlStr(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function


#End Region


End Class
