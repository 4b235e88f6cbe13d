' The payment request, the manual wallet deduction and the order-dispatch report, each
' opened from the database menu and run through its own controls and handlers. Setup rows carry 21.
Imports POS_VelraTec

''' <summary>
''' Each test passes a routine to ProgramDomain.Pos.Run, and the routine wraps its body in
''' ProgramDomain.Check. Form actions and reads go through ProgramDomain.Ui; database rows are
''' queried outside it.
''' </summary>
Public Class WalletTests

    Private Shared Function LastMessage() As String
        ' The messages collection is shared, so it is locked while the last entry is read. With no
        ' messages the result is Nothing.
        SyncLock ProgramDomain.Messages
            Return ProgramDomain.Messages.LastOrDefault()
        End SyncLock
    End Function

    <Fact>
    Public Sub A_payment_request_at_head_office_is_approved_and_credits_the_wallet()
        ProgramDomain.Pos.Run(AddressOf PaymentRequest)
    End Sub

    Private Shared Sub PaymentRequest()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                ' The label is clicked before its value is read, so the baseline is what that
                ' click leaves shown. The final check expects it to be exactly 500 higher.
                ProgramDomain.Ui(Sub() Raise(main.LblWalletBalance, "OnClick", EventArgs.Empty))
                Dim before = ProgramDomain.Ui(Function() Val(main.LblWalletBalance.Text))
                Dim f = CType(OpenFromMenu("FrmPaymentRequest"), FrmPaymentRequest)
                ' F6 opens the bank master: the user adds the bank there and comes back.
                ProgramDomain.Ui(Sub() Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F6)))
                ' The bank master opened by F6 is found among the main window's MDI children.
                Dim bank = ProgramDomain.Ui(Function() CType(main.MdiChildren.First(Function(x) TypeOf x Is FrmBankMaster), FrmBankMaster))
                ProgramDomain.Ui(Sub()
                                     bank.TxtName.Text = "Bank 21"
                                     bank.BtnSave.PerformClick()
                                     bank.Close()
                                 End Sub)
                ' The code is read back from the saved row because the combo is matched on
                ' BankCode, not on the name.
                Dim bankCode = CInt(Db.Scalar("SELECT BankCode FROM M_BankMaster WHERE BankName='Bank 21'"))
                ProgramDomain.Ui(Sub()
                                     ' The payment form is activated again after the bank master
                                     ' closes, so the entries below go to it.
                                     f.Activate()
                                     f.CmbBank.SelectedValue = bankCode
                                     f.CmbPayMode.SelectedValue = "BD"
                                     f.TxtRefNo.Text = "21REF"
                                     f.TxtNarration.Text = "deposit 21"
                                     f.ChkBxTransferInWalletAc.Checked = True
                                     f.CmbWalletType.SelectedValue = "N"
                                     f.BtnSave.PerformClick()
                                 End Sub)
                ' No amount: the form's own message, and nothing saved.
                Assert.Equal("Please Enter Amount.", LastMessage())
                ' The RefNo filter isolates this test's request, so a count of 0 proves the
                ' refused save wrote nothing.
                Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnPartyPaymentRequest WHERE RefNo='21REF'")))

                ProgramDomain.Ui(Sub()
                                     f.TxtAmount.Text = "500"
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Equal("Payment request has been registered & approved successfully.", LastMessage())
                Dim req = Db.Table("SELECT PartyCode,Status,Amount,BankCode,BankName,PayPrefix,WalletType FROM TrnPartyPaymentRequest WHERE RefNo='21REF'")
                Assert.Equal(1, req.Rows.Count)
                ' Status "A" shows the request was approved on saving, not left pending. Amount,
                ' bank and prefix come straight from the form.
                Assert.Equal("WR", CStr(req.Rows(0)("PartyCode")))
                Assert.Equal("A", CStr(req.Rows(0)("Status")))
                Assert.Equal(500D, CDec(req.Rows(0)("Amount")))
                Assert.Equal(bankCode, CInt(req.Rows(0)("BankCode")))
                Assert.Equal("Bank 21", CStr(req.Rows(0)("BankName")))
                Assert.Equal("BD", CStr(req.Rows(0)("PayPrefix")))
                ' The approval credits WR (CrTo) with the same 500 under parent key W and
                ' transaction key N, matching the chosen wallet type N. For example, a balance of
                ' 1200 before should show 1700 afterwards.
                Dim vch = Db.Table("SELECT DrTo,Amount,AccParentKey,AccTransKey FROM TrnVoucher WHERE CrTo='WR' AND AccDocType='Payment Approval' AND DrToNarration='deposit 21'")
                Assert.Equal(1, vch.Rows.Count)
                Assert.Equal(500D, CDec(vch.Rows(0)("Amount")))
                Assert.Equal("W", CStr(vch.Rows(0)("AccParentKey")))
                Assert.Equal("N", CStr(vch.Rows(0)("AccTransKey")))
                Assert.Equal(before + 500, ProgramDomain.Ui(Function() Val(main.LblWalletBalance.Text)))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_manual_deduction_debits_the_wallet_and_refuses_more_than_the_balance()
        ProgramDomain.Pos.Run(AddressOf Deduction)
    End Sub

    Private Shared Sub Deduction()
        ProgramDomain.Check(
            Sub()
                ' Setup credit of 1000 to WR in wallet E, so that wallet has at least that much
                ' for the checks below.
                Db.Exec("INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,ActiveStatus,AccParentKey,AccTransKey) VALUES(1,2101,GETDATE(),'WR','RT','WR',1000,'setup 21','Y','W','E')")
                Dim main = Mdi()
                Dim f = CType(OpenFromMenu("FrmManualWalletDeduction"), FrmManualWalletDeduction)
                ' Choosing the wallet and leaving it shows its balance.
                ProgramDomain.Ui(Sub()
                                     f.CmbWalletType.Focus()
                                     ' The value is set while the combo has focus, and focus then
                                     ' moves on, so leaving the combo fills the available balance.
                                     f.CmbWalletType.SelectedValue = "E"
                                     f.TxtAmount.Focus()
                                 End Sub)
                Dim balance = ProgramDomain.Ui(Function() Val(f.TxtAvailBal.Text))
                ' The expected balance is computed independently: active E-key vouchers touching
                ' WR, excluding parent key P, with credits to WR added and debits subtracted.
                Dim expected = CDbl(Db.Scalar("SELECT SUM(CASE WHEN CrTo='WR' THEN Amount ELSE -Amount END) FROM TrnVoucher WHERE ActiveStatus='Y' AND AccTransKey='E' AND IsNull(AccParentKey,'')<>'P' AND (CrTo='WR' OR DrTo='WR')"))
                Assert.Equal(expected, balance)
                ' A lambda, so each call re-counts the rows saved with this test's narration.
                Dim count = Function() CInt(Db.Scalar("SELECT COUNT(*) FROM TrnVoucher WHERE DrTo='WR' AND CrTo='WD' AND DrToNarration='deduct 21'"))

                ' More than the balance: refused, the amount set back to 0 and nothing saved.
                ProgramDomain.Ui(Sub()
                                     ' Balance + 1 is refused when focus leaves the amount. The
                                     ' narration is then set, so any row a later save wrote would
                                     ' match the count.
                                     f.TxtAmount.Text = CStr(balance + 1)
                                     f.TxtNarration.Focus()
                                     f.TxtNarration.Text = "deduct 21"
                                 End Sub)
                Assert.Equal("Amount can't be greater than Available Balance.", LastMessage())
                ' Saving after the refusal must still write nothing, since the amount was set back
                ' to 0.
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Equal(0, count())

                ' An amount within this wallet, then a wallet with less in it chosen: refused at save.
                Dim lower = ProgramDomain.Ui(Function() Get_PartyWalletBalance("WR", "N"))
                ProgramDomain.Ui(Sub()
                                     f.TxtAmount.Focus()
                                     f.TxtAmount.Text = CStr(lower + 1)
                                     f.TxtNarration.Focus()
                                     f.CmbWalletType.SelectedValue = "N"
                                     f.BtnSave.PerformClick()
                                     ' Wallet E is restored and the combo focused again, so the
                                     ' final save deducts from E.
                                     f.CmbWalletType.SelectedValue = "E"
                                     f.CmbWalletType.Focus()
                                 End Sub)
                Assert.Equal(0, count())

                ProgramDomain.Ui(Sub()
                                     ' 200 fits within E, which holds at least the 1000 set up
                                     ' above.
                                     f.TxtAmount.Text = "200"
                                     f.TxtNarration.Focus()
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Equal("Wallet Balance has been deducted successfully.", LastMessage())
                Dim vch = Db.Table("SELECT Amount,AccDocType,AccParentKey,AccTransKey,DepoCode FROM TrnVoucher WHERE DrTo='WR' AND CrTo='WD' AND DrToNarration='deduct 21'")
                Assert.Equal(1, vch.Rows.Count)
                Assert.Equal(200D, CDec(vch.Rows(0)("Amount")))
                ' The stored type is trimmed before comparing.
                Assert.Equal("Manual Wallet Deduction", CStr(vch.Rows(0)("AccDocType")).Trim())
                Assert.Equal("E", CStr(vch.Rows(0)("AccTransKey")))
                ' The E-wallet label drops by exactly 200, for example from 1000 to 800.
                Assert.Equal(balance - 200, ProgramDomain.Ui(Function() Val(main.LblEWalletBalance.Text)))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub The_dispatch_report_lists_a_dispatch_and_exports_its_visible_columns()
        ProgramDomain.Pos.Run(AddressOf DispatchReport)
    End Sub

    Private Shared Sub DispatchReport()
        ProgramDomain.Check(
            Sub()
                ' Setup bill dated today with DispatchStatus 'Y', and a detail row dispatching all
                ' 3 units.
                Db.Exec("INSERT INTO TrnBillData(FSessId,BillNo,UserBillNo,BillDate,SoldBy,FCode,PartyName,ProductId,ProductName,Qty,Rate,NetAmount,BillType,DispatchStatus,OrderNo,OrderDate) " &
                        "VALUES(1,'21B1','21UB1',CAST(GETDATE() AS date),'WR','21ID','Party 21','21P','Product 21',3,10,30,'R','Y','21ORD',CAST(GETDATE() AS date))")
                Db.Exec("INSERT INTO TrnProductDispatchDetail(FSessId,BillNo,UserBillNo,ProductId,ProductName,DispatchDate,DispatchQty,Qty,TaxType,SoldBy) " &
                        "VALUES(1,'21B1','21UB1','21P','Product 21',GETDATE(),3,3,'S','WR')")
                Mdi()
                Dim f = CType(OpenFromMenu("FrmViewProductRequestDetail"), FrmViewProductRequestDetail)
                ProgramDomain.Ui(Sub()
                                     ' Yesterday to tomorrow brackets today's GETDATE rows
                                     ' whatever the time of day.
                                     f.CmbSearchType.SelectedValue = "SearchingDate"
                                     f.DTPFrom.Value = Date.Today.AddDays(-1)
                                     f.DTPTo.Value = Date.Today.AddDays(1)
                                     f.BtnSearch.PerformClick()
                                 End Sub)
                Dim g = f.GridData
                ' Column 35 holds the bill number, searched from row 1 because row 0 is the
                ' header. FirstOrDefault yields 0 when no row matches, hence the row > 0 check.
                Dim row = ProgramDomain.Ui(Function() Enumerable.Range(1, g.Rows - 1).FirstOrDefault(Function(r) g.Cell(r, 35).Text = "21B1"))
                Assert.True(row > 0, "the dispatch set up is listed")
                Assert.Equal("21UB1", ProgramDomain.Ui(Function() g.Cell(row, 1).Text))
                Assert.Equal("Party 21", ProgramDomain.Ui(Function() g.Cell(row, 8).Text))
                Assert.Equal("Product 21", ProgramDomain.Ui(Function() g.Cell(row, 10).Text))
                Assert.Equal(3.0, Val(ProgramDomain.Ui(Function() g.Cell(row, 12).Text)))
                ' The session a click on the bill passes to Print_Bill.
                Assert.Equal("1", ProgramDomain.Ui(Function() g.Cell(row, 36).Text))

                ' A unique temp file is used, and its name is queued for the file dialog before
                ' Export is clicked.
                Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "dispatch21-" & Guid.NewGuid().ToString("N") & ".xls")
                AnswerFileDialog(file)
                ProgramDomain.Ui(Sub() f.BtnExport.PerformClick())
                Assert.Equal("File Export Successfully.", LastMessage())
                Dim lines = IO.File.ReadAllLines(file)
                ' Only columns with a width above 0 are exported, counted from 1.
                Dim visible = ProgramDomain.Ui(Function() Enumerable.Range(1, g.Cols - 1).Where(Function(c) g.Column(c).Width > 0).ToList())
                Assert.Equal(New String() {"Bill No.", "BillDate", "Order No.", "ID No.", "Distributor Name", "ProductId", "Product Name", "Req.Qty.", "Dis.Qty.", "Rem.Qty.", "Order Status", "Courier", "CN No.", "CN Date", "A-Bill No."}, lines(0).Split(ControlChars.Tab))
                Assert.Equal(ProgramDomain.Ui(Function() String.Join(ControlChars.Tab, visible.Select(Function(c) g.Cell(row, c).Text)).TrimEnd(ControlChars.Tab)), lines(row).TrimEnd(ControlChars.Tab))
                IO.File.Delete(file)
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
