' Loads a saved party bill into this edit form so it can be changed. After checking the bill
' number, it sends one batch of three SELECTs for the bill header, its product lines and its
' active payment-mode rows. It then spreads the results over the header controls, the product grid
' and the payment panels. All three queries filter on the same TrnBillMain row, matched by seller
' (SoldBy), session, user bill number, the not-received flag and the GSTR flag held in
' ChkBxGenGSTR.AccessibleName. ReSet_Paymode and the clearing of the address boxes run before
' anything is loaded, so a failed lookup never shows the new bill's data.
Imports POS_VelraTec.ModuleFun
Imports POS_VelraTec.ModuleGen

Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub Get_BillDetail_For_Edit(ByVal P_SBillNo As String, ByVal P_FSessId As Short)
        ' Val turns non-numeric text into 0, so empty or "abc" stops here, while "12abc" passes as
        ' 12.
        If Val(P_SBillNo) <= 0 Then
            MsgBox("Plesae Enter Bill No.", MsgBoxStyle.Exclamation, "Invalid!!!")
            TxtSearchBillNo.Focus()
            Exit Sub
        End If
        PnlAddress.Visible = False
        ReSet_Paymode()
        Cursor = Cursors.WaitCursor
        Dim DsBillDetail As New DataSet, DTName1 As String = "GtBllDt"
        TxtBillToAdrs.Text = ""
        TxtShipToAdrs.Text = ""
        ' Header filter. Only bills with IsReceive='N' match, for the current SoldBy, the given
        ' session and UserSBillNo. The bill's IsGSTR must equal the checkbox's AccessibleName, not
        ' its Checked state, so a bill saved under the other GSTR setting is reported as not
        ' found.
        Dim LsWhrClm As String = "a.IsReceive='N' AND a.SoldBy='" & Trim(SoldBy) & "' AND a.FSessId=" & Val(P_FSessId) & " AND a.UserSBillNo=" & Val(P_SBillNo) & " AND a.IsGSTR='" & Trim(ChkBxGenGSTR.AccessibleName) & "'"
        ' Filter for the detail and payment queries. The bill-level conditions (IsReceive,
        ' UserSBillNo, IsGSTR) apply to the joined main row b, while SoldBy and FSessId apply to
        ' the detail-side alias a.
        Dim LsWhrClm1 As String = "b.IsReceive='N' AND a.SoldBy='" & Trim(SoldBy) & "' AND a.FSessId=" & Val(P_FSessId) & " AND b.UserSBillNo=" & Val(P_SBillNo) & " AND b.IsGSTR='" & Trim(ChkBxGenGSTR.AccessibleName) & "'"
        Sql = "SELECT a.FSessId,a.SBillNo,a.BillNo,a.UserSBillNo,a.UserBillNo,a.BillDate,a.FCode,a.PartyName,a.SupplierId,a.TaxAmount,a.Discount,a.BvValue,a.PvValue,a.RPValue,a.CashDiscPer,"
        Sql += "a.CashDiscAmount,a.NetPayable,a.Amount,a.RndOff,a.CardAmount,a.PayMode,a.PayPrefix,a.BvTransfer,a.Remarks,a.DcNo,a.BillType,a.DiscountAmt,a.TotalQty,"
        Sql += "a.RecvAmount,a.ReturnToCustAmt,a.DelvPlace,a.PaymentDtl,a.IDType,a.BranchName,a.CourierId,"
        ' Because the party view is LEFT JOINed, a bill with no matching party still returns a
        ' row. ISNULL then yields mobile 0, state code 0 and group -1. FullAddress has no default,
        ' which is why it is read with Convert.ToString below, turning DBNull into an empty
        ' string.
        Sql += "a.CGSTAmount,a.IGSTAmount,a.InvoiceType,a.WalletType,a.IsGSTR,a.CourierId,ISNULL(b.MobileNo,0) BuyerMobNo,ISNULL(b.StateCode,0) BuyerStateCode,ISNULL(b.GroupId,-1) BuyerGroupId,b.FullAddress"
        Sql += " FROM TrnBillMain a LEFT JOIN V#PartyDetail b ON a.FCode=b.PartyCode WHERE " & LsWhrClm
        Sql += "; "
        Sql += "SELECT a.ProductId,a.ProductName,BatchNo,a.Barcode,a.Qty,a.MRP,a.DP,a.Rate,a.BV,a.BvValue,a.CV,a.CVValue,a.PV,a.PvValue,a.RP,a.RPValue,a.IsKitBv,a.DiscountPer,a.Discount,a.TaxType,a.Tax,"
        Sql += "a.TaxAmount,a.NetAmount,a.Series,a.OrdStatus,a.DP1,a.OfferUID,a.IsKit,a.ProdType,a.CommssnOn,a.HSNCode,a.UOM,a.CGST,a.CGSTAmount,a.IGST,a.IGSTAmount,a.IsCommssnAsTDisc"
        Sql += " FROM TrnBillDetails a,TrnBillMain b WHERE a.FSessId=b.FSessId AND a.BillNo=b.BillNo AND " & LsWhrClm1
        Sql += "; "
        Sql += "SELECT a.FSessId,a.SBillNo,a.BillNo,a.SoldBy,a.BillDate,a.PayPrefix,a.PayMode,a.ChqDDNo,a.ChqDDDate,"
        Sql += "a.CardNo,a.BankCode,a.BankName,a.Amount,a.BillAmt,a.Narration,a.BillType,a.AcNo,a.IFSCode "
        Sql += " FROM TrnPaymodeDetail a,TrnBillMain b WHERE a.FSessId=b.FSessId AND a.BillNo=b.BillNo AND a.ActiveStatus='Y' AND " & LsWhrClm1
        ' The code below relies on the three result sets arriving in query order: header as table
        ' DTName1, product lines as Tables(1), payment rows as Tables(2).
        Fill_DS_WithoutTimeout(Sql, "R", DsBillDetail, DTName1)

        ' Only the header count is checked, so a header with no product or payment rows still
        ' loads, just with an empty grid and no payment panels set.
        If DsBillDetail.Tables(DTName1).Rows.Count = 0 Then
            MsgBox("Bill Not Found Or This is not Party Bill." & vbCrLf & "Please Enter Correct Bill No.", MsgBoxStyle.Critical, "Invalid Bill No.")
            TxtSearchBillNo.SelectAll()
            TxtSearchBillNo.Focus()
            Cursor = Cursors.Default
            Exit Sub
        End If

        CmbInvoiceType.SelectedValue = DsBillDetail.Tables(DTName1).Rows(0)("InvoiceType")
        CmbBillType.SelectedValue = DsBillDetail.Tables(DTName1).Rows(0)("BvTransfer")
        CmbProductType.SelectedValue = DsBillDetail.Tables(DTName1).Rows(0)("WalletType")

        ' The stored flag is trimmed, and only "Y" checks the box; any other value clears it.
        If Trim(DsBillDetail.Tables(DTName1).Rows(0)("IsGSTR")) = "Y" Then
            ChkBxGenGSTR.Checked = True
        Else
            ChkBxGenGSTR.Checked = False
        End If

        ' The text box shows UserBillNo, while its AccessibleDescription keeps UserSBillNo, the
        ' number the lookup matched on.
        TxtBillNo.Text = DsBillDetail.Tables(DTName1).Rows(0)("UserBillNo")
        TxtBillNo.AccessibleDescription = DsBillDetail.Tables(DTName1).Rows(0)("UserSBillNo")
        DTPDate.Value = DsBillDetail.Tables(DTName1).Rows(0)("BillDate")
        TxtPartyName.Text = DsBillDetail.Tables(DTName1).Rows(0)("PartyName")
        TxtPartyCode.Text = DsBillDetail.Tables(DTName1).Rows(0)("FCode")
        LblWalletBal.Text = Call_Get_PartyWalletBalance(Trim(CmbProductType.SelectedValue))
        ' The loaded bill's session id is kept on the year combo's AccessibleDescription.
        CmbYear.AccessibleDescription = DsBillDetail.Tables(DTName1).Rows(0)("FSessId")
        TxtRemarks.Text = DsBillDetail.Tables(DTName1).Rows(0)("Remarks")
        TxtMobileNo.Text = DsBillDetail.Tables(DTName1).Rows(0)("BuyerMobNo")
        TxtPartyStateCode.Text = DsBillDetail.Tables(DTName1).Rows(0)("BuyerStateCode")
        TxtPartyGroupId.Text = DsBillDetail.Tables(DTName1).Rows(0)("BuyerGroupId")
        TxtBillToAdrs.Text = Convert.ToString(DsBillDetail.Tables(DTName1).Rows(0)("FullAddress"))
        TxtShipToAdrs.Text = Convert.ToString(DsBillDetail.Tables(DTName1).Rows(0)("FullAddress"))
        TxtTotalBV.Text = DsBillDetail.Tables(DTName1).Rows(0)("BvValue")
        TxtTotalRP.Text = DsBillDetail.Tables(DTName1).Rows(0)("RPValue")
        TxtTotalPV.Text = DsBillDetail.Tables(DTName1).Rows(0)("PvValue")
        TxtTotalQty.Text = DsBillDetail.Tables(DTName1).Rows(0)("TotalQty")
        TxtAmount.Text = DsBillDetail.Tables(DTName1).Rows(0)("Amount")
        TxtTradeDisc.Text = DsBillDetail.Tables(DTName1).Rows(0)("Discount")
        TxtTotalCGSTAmt.Text = DsBillDetail.Tables(DTName1).Rows(0)("CGSTAmount")
        TxtTotalTaxAmt.Text = DsBillDetail.Tables(DTName1).Rows(0)("TaxAmount")
        TxtTotalIGSTAmt.Text = DsBillDetail.Tables(DTName1).Rows(0)("IGSTAmount")
        TxtRndOff.Text = DsBillDetail.Tables(DTName1).Rows(0)("RndOff")
        ' NetPayable fills both the total-amount box and the net-payable box, so the two start out
        ' equal after loading.
        TxtTotalAmount.Text = DsBillDetail.Tables(DTName1).Rows(0)("NetPayable")
        TxtCashDiscPer.Text = DsBillDetail.Tables(DTName1).Rows(0)("CashDiscPer")
        TxtCashDiscAmt.Text = DsBillDetail.Tables(DTName1).Rows(0)("CashDiscAmount")
        TxtNetPayable.Text = DsBillDetail.Tables(DTName1).Rows(0)("NetPayable")
        TxtRecvAmt.Text = DsBillDetail.Tables(DTName1).Rows(0)("RecvAmount")
        LblRetToCust.Text = DsBillDetail.Tables(DTName1).Rows(0)("ReturnToCustAmt")
        CmbCourier.SelectedValue = DsBillDetail.Tables(DTName1).Rows(0)("CourierId")
        TxtDelvPlace.Text = DsBillDetail.Tables(DTName1).Rows(0)("DelvPlace")

        ' Shrinking the grid to one row keeps only row 0. Data rows are written from row 1, one
        ' per product line.
        GridData.Rows = 2
        GridData.Rows = 1

        Dim i As Integer = 0

        ' Product line i goes to grid row i+1. For example, 3 lines grow Rows from 1 to 4 and fill
        ' rows 1 to 3.
        For i = 0 To DsBillDetail.Tables(1).Rows.Count - 1
            GridData.Rows = GridData.Rows + 1
            GridData.Cell(i + 1, ClmNo_ProdId).Text = Trim(DsBillDetail.Tables(1).Rows(i)("ProductId"))
            GridData.Cell(i + 1, 2).Text = Trim(DsBillDetail.Tables(1).Rows(i)("ProductName"))
            GridData.Cell(i + 1, 3).Text = Val(DsBillDetail.Tables(1).Rows(i)("MRP"))
            GridData.Cell(i + 1, 4).Text = Val(DsBillDetail.Tables(1).Rows(i)("DP"))
            GridData.Cell(i + 1, 5).Text = Val(DsBillDetail.Tables(1).Rows(i)("Rate"))
            GridData.Cell(i + 1, ClmNo_BatchNo).Text = Trim(DsBillDetail.Tables(1).Rows(i)("BatchNo"))
            GridData.Cell(i + 1, 7).Text = Trim(DsBillDetail.Tables(1).Rows(i)("Barcode"))
            GridData.Cell(i + 1, 8).Text = Val(DsBillDetail.Tables(1).Rows(i)("BV"))
            GridData.Cell(i + 1, 9).Text = Val(DsBillDetail.Tables(1).Rows(i)("CV"))
            GridData.Cell(i + 1, 10).Text = Val(DsBillDetail.Tables(1).Rows(i)("PV"))
            GridData.Cell(i + 1, 11).Text = Val(DsBillDetail.Tables(1).Rows(i)("RP"))
            ' Columns 12, 18, 19, 20, 23 and 24 have no source field in the detail query and are
            ' set to 0 for each loaded line.
            GridData.Cell(i + 1, 12).Text = 0

            GridData.Cell(i + 1, 18).Text = 0

            GridData.Cell(i + 1, ClmNo_Qty).Text = Val(DsBillDetail.Tables(1).Rows(i)("Qty"))
            GridData.Cell(i + 1, 14).Text = Val(DsBillDetail.Tables(1).Rows(i)("BVValue"))
            GridData.Cell(i + 1, 15).Text = Val(DsBillDetail.Tables(1).Rows(i)("CVValue"))
            GridData.Cell(i + 1, 16).Text = Val(DsBillDetail.Tables(1).Rows(i)("PVValue"))
            GridData.Cell(i + 1, 17).Text = Val(DsBillDetail.Tables(1).Rows(i)("RPValue"))
            GridData.Cell(i + 1, 19).Text = 0
            GridData.Cell(i + 1, 20).Text = 0

            GridData.Cell(i + 1, 21).Text = Val(DsBillDetail.Tables(1).Rows(i)("DiscountPer"))
            GridData.Cell(i + 1, 22).Text = Val(DsBillDetail.Tables(1).Rows(i)("Discount"))
            GridData.Cell(i + 1, 23).Text = 0
            GridData.Cell(i + 1, 24).Text = 0

            ' NetAmount is written to both column 25 and column 26.
            GridData.Cell(i + 1, 25).Text = Val(DsBillDetail.Tables(1).Rows(i)("NetAmount"))
            GridData.Cell(i + 1, 26).Text = Val(DsBillDetail.Tables(1).Rows(i)("NetAmount"))
            GridData.Cell(i + 1, 27).Text = Trim(DsBillDetail.Tables(1).Rows(i)("TaxType"))
            GridData.Cell(i + 1, 28).Text = Val(DsBillDetail.Tables(1).Rows(i)("Tax"))
            GridData.Cell(i + 1, 29).Text = Val(DsBillDetail.Tables(1).Rows(i)("TaxAmount"))

            GridData.Cell(i + 1, ClmNo_CGST).Text = Val(DsBillDetail.Tables(1).Rows(i)("CGST"))
            GridData.Cell(i + 1, ClmNo_CGSTAmt).Text = Val(DsBillDetail.Tables(1).Rows(i)("CGSTAmount"))
            GridData.Cell(i + 1, ClmNo_IGST).Text = Val(DsBillDetail.Tables(1).Rows(i)("IGST"))
            GridData.Cell(i + 1, ClmNo_IGSTAmt).Text = Val(DsBillDetail.Tables(1).Rows(i)("IGSTAmount"))

            ' The line total adds the net amount to all three tax amounts. For example, NetAmount
            ' 100, TaxAmount 0, CGSTAmount 9 and IGSTAmount 0 give 109.
            GridData.Cell(i + 1, 30).Text = Val(DsBillDetail.Tables(1).Rows(i)("NetAmount")) + Val(DsBillDetail.Tables(1).Rows(i)("TaxAmount")) + Val(DsBillDetail.Tables(1).Rows(i)("CGSTAmount")) + Val(DsBillDetail.Tables(1).Rows(i)("IGSTAmount"))
            GridData.Cell(i + 1, ClmNo_OfferUID).Text = Val(DsBillDetail.Tables(1).Rows(i)("OfferUID"))
            GridData.Cell(i + 1, ClmNo_IsKit).Text = Trim(DsBillDetail.Tables(1).Rows(i)("IsKit"))
            GridData.Cell(i + 1, ClmNo_ProdTye).Text = Trim(DsBillDetail.Tables(1).Rows(i)("ProdType"))
            GridData.Cell(i + 1, 35).Text = Trim(DsBillDetail.Tables(1).Rows(i)("IsCommssnAsTDisc"))
            GridData.Cell(i + 1, 36).Text = Trim(DsBillDetail.Tables(1).Rows(i)("CommssnOn"))
            GridData.Cell(i + 1, ClmNo_HSNCode).Text = Trim(DsBillDetail.Tables(1).Rows(i)("HSNCode"))
            GridData.Cell(i + 1, ClmNo_UOM).Text = Trim(DsBillDetail.Tables(1).Rows(i)("UOM"))
        Next

        Dim LsPayPrefix As String = ""
        Dim LnAmount As Double = 0
        ' Each payment row is routed by its PayPrefix. Rows whose amount is not above 0, or whose
        ' prefix is not listed, set no panel. A second row with the same prefix overwrites the
        ' first, except that wallet amounts also add into the available balance each time.
        For j As Long = 0 To DsBillDetail.Tables(2).Rows.Count - 1
            LsPayPrefix = Trim(DsBillDetail.Tables(2).Rows(j)("PayPrefix"))
            LnAmount = Val(DsBillDetail.Tables(2).Rows(j)("Amount"))

            ' Narration is taken from every row before the prefix test, so the box ends up holding
            ' the last row's narration.
            TxtNarration.Text = Trim(DsBillDetail.Tables(2).Rows(j)("Narration"))
            ' For each handled prefix, its checkbox is ticked, the prefix is stored on
            ' AccessibleName and the row's PayMode on Tag. Then the prefix-specific fields and
            ' amount are filled.
            If LsPayPrefix = "BD" And Val(LnAmount) > 0 Then
                ChkBxBank.Checked = True
                ChkBxBank.AccessibleName = LsPayPrefix
                ChkBxBank.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                CmbBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtBankAmt.Text = Val(LnAmount)
                TxtAcNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("AcNo"))
                TxtIFSCCode.Text = Trim(DsBillDetail.Tables(2).Rows(j)("IFSCode"))
            ElseIf LsPayPrefix = "Q" And Val(LnAmount) > 0 Then
                ChkBxChq.Checked = True
                ChkBxChq.AccessibleName = LsPayPrefix
                ChkBxChq.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtChqNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDNo"))
                ' The cheque date string is trimmed and assigned straight to the picker's Value,
                ' relying on VB converting the string to a date.
                DTPChq.Value = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDDate"))
                CmbChqBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtChqAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "D" And Val(LnAmount) > 0 Then
                ChkBxDD.Checked = True
                ChkBxDD.AccessibleName = LsPayPrefix
                ChkBxDD.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtDDNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDNo"))
                DTPDD.Value = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDDate"))
                CmbDDBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtDDAmt.Text = Val(LnAmount)
            ElseIf (LsPayPrefix = "CC" Or LsPayPrefix = "DB") And Val(LnAmount) > 0 Then
                ChkBxDrCrCard.Checked = True
                CmbCard.SelectedValue = LsPayPrefix
                ChkBxDrCrCard.AccessibleName = LsPayPrefix
                ChkBxDrCrCard.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtDrCrCardNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("CardNo"))
                TxtCrDrAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "V" And Val(LnAmount) > 0 Then
                ChkBxVoucher.Checked = True
                ChkBxVoucher.AccessibleName = LsPayPrefix
                ChkBxVoucher.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtVoucherAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "W" And Val(LnAmount) > 0 Then
                ChkBxWallet.Checked = True
                TxtWAvailBal.Text += Val(LnAmount)
                ChkBxWallet.AccessibleName = LsPayPrefix
                ChkBxWallet.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtWalletAmt.Text = Val(LnAmount)
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            ElseIf LsPayPrefix = "T" And Val(LnAmount) > 0 Then
                ChkBxCredit.Checked = True
                ChkBxCredit.AccessibleName = LsPayPrefix
                ChkBxCredit.Tag = Trim(DsBillDetail.Tables(2).Rows(j)("PayMode"))
                TxtCreditAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "C" And Val(LnAmount) > 0 Then
                TxtCashAmt.Text = Val(LnAmount)
            End If
        Next

        ' Focus moves to Remarks once everything is loaded. The wait cursor set earlier is
        ' restored only on this path and on the not-found path.
        TxtRemarks.Focus()

        Cursor = Cursors.Default

    End Sub

End Class
