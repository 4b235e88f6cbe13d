Partial Public Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The totals and payment boxes are filled by the form, not typed: all text boxes of pnlControls
    ''' and PnlAmount start disabled (ticking the wallet enables its amount box).
    ''' </summary>
    Private Sub DisableText()
        Dim Ctrl As Control
        For Each Ctrl In pnlControls.Controls
            If TypeOf Ctrl Is TextBox Then Ctrl.Enabled = False
        Next
        For Each Ctrl In PnlAmount.Controls
            If TypeOf Ctrl Is TextBox Then Ctrl.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Empties the totals and payment boxes and takes the order lines back to one blank row.
    ''' </summary>
    Private Sub Clear()
        Dim Ctrl As Control
        For Each Ctrl In pnlControls.Controls
            If TypeOf Ctrl Is TextBox Then Ctrl.Text = ""
        Next
        For Each Ctrl In PnlAmount.Controls
            If TypeOf Ctrl Is TextBox Then Ctrl.Text = ""
        Next
        ChkBxWallet.Checked = False
        Clear_GridRows(GridDetail, 1, False)
    End Sub

    ''' <summary>
    ''' Stock is the sum of Qty for this product in the active row's batch (column 5) at SoldBy. It
    ''' returns True only for a non-zero sum; the callers show their own message.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim sSql As String
        Dim ChkStockDS As New DataSet
        sSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock " & _
        "From Im_CurrentStock Where FCode='" & SoldBy & "' " & _
        "And ProdId='" & Replace(ProductCode, "'", "''") & "' and BatchCode='" & Replace(GridDetail.Cell(rw, 5).Text, "'", "''") & "' Group By ProdId,BatchCode"
        MyWs.RetrData(ChkStockDS, "Im_CurrentStock", sSql, DsnName, UserName, Passw)
        CurrentStock = 0
        If ChkStockDS.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = ChkStockDS.Tables("Im_CurrentStock").Rows(0)("CurrentStock")
        End If
        Return CurrentStock <> 0
    End Function

    ''' <summary>
    ''' Recomputes every order line from Rate (6), Disp.Qty (8), Disc(%) (23) and Tax(%) (9): discount
    ''' (24), amount after discount (10), tax (13), net payable (14), B.V. value (11, also 12 for a
    ''' kit line) and R.P. value (28), then the totals.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Am As Double, DiscAmt As Double, TaxAmt As Double, Cntr As Integer
        For Cntr = 1 To GridDetail.Rows - 1
            Am = GridDetail.Cell(Cntr, 6).DoubleValue * GridDetail.Cell(Cntr, 8).DoubleValue
            DiscAmt = Math.Round(Am * GridDetail.Cell(Cntr, 23).DoubleValue / 100, 2)
            Am = Am - DiscAmt
            TaxAmt = Math.Round(Am * GridDetail.Cell(Cntr, 9).DoubleValue / 100, 2)
            GridDetail.Cell(Cntr, 24).Text = DiscAmt
            GridDetail.Cell(Cntr, 10).Text = Am
            GridDetail.Cell(Cntr, 13).Text = TaxAmt
            GridDetail.Cell(Cntr, 14).Text = Am + TaxAmt
            GridDetail.Cell(Cntr, 11).Text = GridDetail.Cell(Cntr, 7).DoubleValue * GridDetail.Cell(Cntr, 8).DoubleValue
            GridDetail.Cell(Cntr, 12).Text = IIf(Trim(UCase(GridDetail.Cell(Cntr, 25).Text)) = "Y", GridDetail.Cell(Cntr, 11).DoubleValue, 0)
            GridDetail.Cell(Cntr, 28).Text = GridDetail.Cell(Cntr, 27).DoubleValue * GridDetail.Cell(Cntr, 8).DoubleValue
        Next
        Display()
    End Sub

    ''' <summary>
    ''' Totals of the ticked order lines. Net payable is the amount plus tax rounded to the rupee,
    ''' and the round-off is the difference.
    ''' </summary>
    Public Sub Display()
        Dim Cnt As Integer, OrdQty As Double = 0, DispQty As Double = 0, Disc As Double = 0, KitBvTot As Double = 0, RPTot As Double = 0
        Tot = 0 : TotTax = 0 : Bv = 0
        For Cnt = 1 To GridDetail.Rows - 1
            If GridDetail.Cell(Cnt, 1).Text = "1" Then
                OrdQty += GridDetail.Cell(Cnt, 4).DoubleValue
                DispQty += GridDetail.Cell(Cnt, 8).DoubleValue
                Tot += GridDetail.Cell(Cnt, 10).DoubleValue
                TotTax += GridDetail.Cell(Cnt, 13).DoubleValue
                Disc += GridDetail.Cell(Cnt, 24).DoubleValue
                Bv += GridDetail.Cell(Cnt, 11).DoubleValue
                KitBvTot += GridDetail.Cell(Cnt, 12).DoubleValue
                RPTot += GridDetail.Cell(Cnt, 28).DoubleValue
            End If
        Next
        TxtTotalOrdQty.Text = OrdQty
        TxtTotalDispQty.Text = DispQty
        TxtTotalRemQty.Text = OrdQty - DispQty
        TxtTotalAmt.Text = Tot
        TxtTotalTaxAmt.Text = TotTax
        TxtTotalDiscount.Text = Disc
        TxtTotalBV.Text = Bv
        txtTotKitBv.Text = KitBvTot
        TxtTotalRP.Text = RPTot
        txtRndOff.Text = Math.Round(Math.Round(Tot + TotTax, 0) - (Tot + TotTax), 2)
        TxtNetPayable.Text = Math.Round(Tot + TotTax, 0)
    End Sub

    ''' <summary>
    ''' Builds the three lists of the paid modes, wallet then cash: names (PayMode_Str), "Tag:amount"
    ''' details (PaymentDetail_Str) and prefixes (PayMode_Prefix).
    ''' </summary>
    Private Function Generate_PayModeString() As String
        PaymentDetail_Str = ""
        PayMode_Str = ""
        PayMode_Prefix = ""
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            PayMode_Str = ChkBxWallet.Text
            PayMode_Prefix = ChkBxWallet.AccessibleName
            PaymentDetail_Str = ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If Val(TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & "Cash"
            PayMode_Prefix = PayMode_Prefix & "C"
            PaymentDetail_Str = PaymentDetail_Str & "Cash:" & Val(TxtCashAmt.Text)
        End If
        Return PayMode_Str
    End Function

    ''' <summary>
    ''' One TrnPayModeDetail row per paid mode (wallet, cash). BillNo_ and SBillNo_ are SQL
    ''' sub-queries here, so they go into the statement unquoted.
    ''' </summary>
    Private Function Gen_PayMode_Query(ByVal BillNo_ As String, ByVal SBillNo_ As String, ByVal BillType_ As String)
        Dim NetAmt As Double = Val(TxtNetPayable.Text)
        Dim Rtn = Nothing, PostQrystr As String = ""
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            PostQrystr = " Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo,BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                         " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & EscSql(SoldBy) & "', '" & EscSql(ChkBxWallet.AccessibleName) & "', '" & EscSql(ChkBxWallet.Tag) & "', '0', NULL,'0' ,'0','', " & _
                         " '" & Val(TxtWalletAmt.Text) & "','" & Val(NetAmt) & "','','" & Val(UserId) & "','" & EscSql(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & EscSql(UCase(BillType_)) & "' "
        End If
        If Val(TxtCashAmt.Text) > 0 Then
            PostQrystr = PostQrystr & " ;Insert Into TrnPayModeDetail (FSessId,SBillNo,BillNo,SoldBy,PayPrefix,PayMode,ChqDDNo,ChqDDDate,CardNo,BankCode,BankName,Amount,BillAmt,Narration,UserId,UserName,Version,BillType) " & _
                         " SELECT '" & Val(FSessId) & "'," & Trim(SBillNo_) & "," & Trim(BillNo_) & ",'" & EscSql(SoldBy) & "', 'C', 'Cash', '0', NULL,'0' ,'0','', " & _
                         " '" & Val(TxtCashAmt.Text) & "','" & Val(NetAmt) & "','','" & Val(UserId) & "','" & EscSql(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & EscSql(UCase(BillType_)) & "' "
        End If
        If PostQrystr <> "" Then Rtn = PostQrystr
        Return Rtn
    End Function

    ''' <summary>
    ''' Statements appended to the bill batch: each ticked line of the order gets its remaining
    ''' quantity and status (P part, C complete) in TrnPartyOrderDetail, and the order in
    ''' TrnPartyOrderMain becomes C once none of its lines is still P.
    ''' </summary>
    Private Function Query_Update_OrderTbl(ByVal OrderNo_ As String) As String
        Dim Qry As String = "", ActvRw As Integer
        For ActvRw = 1 To GridDetail.Rows - 1
            If Trim(GridDetail.Cell(ActvRw, 1).Text) = "1" Then
                Qry = Qry & " ;Update TrnPartyOrderDetail Set RemQty=" & Math.Abs(GridDetail.Cell(ActvRw, 4).DoubleValue - GridDetail.Cell(ActvRw, 8).DoubleValue) & _
                      ",Status='" & EscSql(GridDetail.Cell(ActvRw, 16).Text) & "' Where OrderNo='" & EscSql(OrderNo_) & "' And OrderBy='" & EscSql(GridDetail.Cell(ActvRw, 20).Text) & _
                      "' And ProductCode='" & EscSql(GridDetail.Cell(ActvRw, 2).Text) & "' And Status='P'"
            End If
        Next
        Qry = Qry & " ;Update TrnPartyOrderMain Set Status='C' Where OrderNo='" & EscSql(OrderNo_) & "' And OrderTo='" & EscSql(SoldBy) & "'" & _
              " And Not Exists(Select OrderNo From TrnPartyOrderDetail Where OrderNo='" & EscSql(OrderNo_) & "' And Status='P')"
        Return Qry
    End Function

End Class
