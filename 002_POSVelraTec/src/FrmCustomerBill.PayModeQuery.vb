Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Color
Imports System.Net.Dns
Imports System.Object
Imports System.Windows.Forms
Imports EscPosEPSON.Epson.POS
Imports System.Drawing.Printing
Imports Microsoft
Imports PaymentGateway
Imports DevComponents.DotNetBar

Partial Public Class FrmCustomerBill
    Inherits Office2007Form

    ''' <summary>
    ''' Builds one SQL batch with an INSERT into TrnPayModeDetail for each pay mode that is ticked
    ''' and has an amount above 0, plus one for a positive cash balance. It follows the same order
    ''' and rules as Generate_PayModeString, so the saved rows match the printed mode list. For
    ''' example, a total of 500 with bank 200 and wallet 150 gives three rows: bank 200, wallet 150
    ''' and cash 150.
    ''' </summary>
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)
        Dim RoundBillAmt As Double
        Dim GenQry = ""
        Dim NrQry = ""
        ' The result stays Nothing when no mode qualifies. The caller gets a string only when at
        ' least one insert was built.
        Gen_PayMode_Query = Nothing

        ' Every row stores this same bill total in BillAmt, while Amount holds that mode's own
        ' share.
        RoundBillAmt = Val(TxtTotalAmount.Text)

        ' Quotes in the narration are doubled once here, and the escaped text is reused in every
        ' insert.
        NrQry = Replace(Trim(TxtNarration.Text), "'", "''")

        ' Bank starts the batch, so it has no leading separator. Each later block appends its
        ' statement after " ;".
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then
            ' SBillNo_ and BillNo_ are inserted without quotes, so they must already be numeric
            ' text. This is the only insert that fills AcNo and IFSCode, with quotes in both
            ' doubled.
            GenQry = " Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " &
                        "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType,AcNo,IFSCode) " &
                        " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                        " '" & ChkBxBank.AccessibleName & "', '" & ChkBxBank.Tag & "', '" & 0 & "', " &
                        " " & "NULL" & ",'" & Val(CmbBank.SelectedValue) & "','" & Replace(Trim(CmbBank.Text), "'", "''") & "', " &
                        " '" & Val(TxtBankAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "','" & Replace(Trim(TxtAcNo.Text), "'", "''") & "','" & Replace(Trim(TxtIFSCCode.Text), "'", "''") & "' "
        End If

        ' Cheque and DD are the only modes that store a real instrument number and date. The
        ' picker value is formatted as dd-MMM-yyyy text.
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxChq.AccessibleName & "', '" & ChkBxChq.Tag & "', '" & Replace(TxtChqNo.Text, "'", "''") & "', " &
                            " '" & Format(DTPChq.Value, "dd-MMM-yyyy") & "','" & Val(CmbChqBank.SelectedValue) & "','" & Replace(Trim(CmbChqBank.Text), "'", "''") & "', " &
                            " '" & Val(TxtChqAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If
        ' This follows the cheque block but reads the DD number, date and bank controls.
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxDD.AccessibleName & "', '" & ChkBxDD.Tag & "', '" & Replace(TxtDDNo.Text, "'", "''") & "', " &
                            " '" & Format(DTPDD.Value, "dd-MMM-yyyy") & "','" & Val(CmbDDBank.SelectedValue) & "','" & Replace(Trim(CmbDDBank.Text), "'", "''") & "', " &
                            " '" & Val(TxtDDAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        ' The card number goes into CardNo, with BankCode '0', an empty BankName, ChqDDNo 0 and a
        ' NULL date, because the card has no bank or instrument fields.
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxDrCrCard.AccessibleName & "', '" & ChkBxDrCrCard.Tag & "', '" & 0 & "', " &
                            " " & "NULL" & ",'" & Replace(TxtDrCrCardNo.Text, "'", "''") & "' ,'0','', " &
                            " '" & Val(TxtCrDrAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If
        ' Voucher, wallet and credit rows all use the same layout. Each has placeholder zeros for
        ' number and card, a NULL date, and no bank, so only the prefix, mode tag and amount
        ' differ.
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxVoucher.AccessibleName & "', '" & ChkBxVoucher.Tag & "', '" & 0 & "', " &
                            " " & "NULL" & ",'" & 0 & "' ,'0','', " &
                            " '" & Val(TxtVoucherAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        ' The wallet amount has already been capped at the available balance by the amount
        ' TextChanged handler.
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxWallet.AccessibleName & "', '" & ChkBxWallet.Tag & "', '" & 0 & "', " &
                            " " & "NULL" & ",'" & 0 & "' ,'0','', " &
                            " '" & Val(TxtWalletAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        ' Credit follows the same layout, taking its prefix and mode from the credit checkbox.
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " '" & ChkBxCredit.AccessibleName & "', '" & ChkBxCredit.Tag & "', '" & 0 & "', " &
                            " " & "NULL" & ",'" & 0 & "' ,'0','', " &
                            " '" & Val(TxtCreditAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "
        End If

        ' Cash has no checkbox. It uses the fixed prefix 'C' and mode 'Cash', and is saved only
        ' while the remaining balance is positive, so a zero or overpaid balance adds no row.
        If Val(TxtCashAmt.Text) > 0 Then
            GenQry = GenQry & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo, " &
                            "BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " &
                            " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & Trim(SoldBy) & "', " &
                            " 'C', 'Cash', '" & 0 & "', " &
                            " " & "NULL" & ",'" & 0 & "' ,'0','', " &
                            " '" & Val(TxtCashAmt.Text) & "','" & Val(RoundBillAmt) & "','" & Trim(NrQry) & "','" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Trim(UCase(BillType_)) & "' "

        End If
        ' An empty batch leaves the Nothing set at the start. Otherwise the whole multi-statement
        ' string is returned for the caller to run.
        If GenQry <> "" Then Gen_PayMode_Query = GenQry
    End Function

End Class
