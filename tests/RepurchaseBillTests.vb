' The distributor bill and the editable distributor bill (FrmRepurchaseBill,
' FrmEditableRepurchaseBill), from the menu to the saved rows and the printed bill.
Imports POS_VelraTec

''' <summary>
''' SetUp inserts its rows only once per database, so all tests share the same member, products and
''' stock of 100 per batch. Tests therefore find their own rows by counting before and after, or by
''' taking the newest bill.
''' </summary>
Public Class RepurchaseBillTests

    ' The member and two products (code prefix R17), in stock at the head office (SoldBy WR, state 1):
    ' taxed 9% SGST + 9% CGST within the state, DP tax-inclusive.
    Private Shared Sub SetUp()
        ' The member's presence is the marker: once it exists every other setup row is assumed
        ' present and nothing is inserted again.
        If CInt(Db.Scalar("SELECT COUNT(*) FROM MstDist WHERE IDNo='R17M1'")) > 0 Then Return
        Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('R17M1',1701,'Y','R17 Member','pw17','1','Street 17','Mumbai','9000000017',0)")
        Db.Exec("INSERT INTO MstState(StateId,StateName) VALUES('1','Maharashtra')")
        ' Each DP includes 18% tax, so the rates saved before tax are 118 / 1.18 = 100 and 236 /
        ' 1.18 = 200. Each batch number is the product id plus B1.
        For Each p In {New With {.Id = "R17P1", .Name = "R17 Soap", .DP = 118D, .BV = 10D}, New With {.Id = "R17P2", .Name = "R17 Oil", .DP = 236D, .BV = 20D}}
            ' @p2 fills MRP, DP, DP1 and OtherStateDP alike, and @p3 fills both BV and PV.
            Db.Exec("INSERT INTO M_ProductMaster(ProdId,ActiveStatus,ProductName,ProductCode,ItemType,ProductType,CatId,SubCatId,MRP,DP,DP1,BV,CV,PV,RP,FundPoint,IsDiscount,Discount,DiscInRs,VDiscount,ProdCommssn,IsCardIssue,CalcKitRate,PinIssue,IsVProd,TaxType,HSNCode,UOM,BatchNo,IsExpired,KitId,OpStockQty,PurchaseRate,OtherStateDP) " &
                    "VALUES(@p0,'Y',@p1,17,'E','P',1,1,@p2,@p2,@p2,@p3,0,@p3,0,0,'N',0,0,0,0,'N','Y','N','N','CS','3401','PCS',@p4,'N',0,0,50,@p2)", p.Id, p.Name, p.DP, p.BV, p.Id & "B1")
            ' The batch number also serves as the barcode, which is what AddLines scans.
            Db.Exec("INSERT INTO M_BarcodeMaster(BId,GenerateBy,GenerateDate,SupplierCode,ProdId,BatchNo,BType,BarcodeType,BCode,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,ActiveStatus,UserId,DP1,Val1,Val2,CV,RP) " &
                    "VALUES(1,'WR',GETDATE(),'WR',@p0,@p1,'A','A',1,@p1,'N','01-Jan-2026','31-Dec-2030',50,@p2,@p2,'Y',1,@p2,@p3,@p3,0,0)", p.Id, p.Id & "B1", p.DP, p.BV)
            ' For state code 1 the tax row carries two rates of 9 and a total of 18; the saved
            ' lines show these as 9% SGST and 9% CGST.
            Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ActiveStatus,AValue,CSTTax,STax,VatTax,WithCForm,ProdName,UserId) VALUES(@p0,1,'Y',0,9,9,18,0,@p1,1)", p.Id, p.Name)
            ' Each batch gets opening stock of 100 at FCode WR, the limit that SecondScan's 80
            ' stays within.
            Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','R17',GETDATE(),'WR',@p0,@p1,@p1,100,'O','A','Y','P')", p.Id, p.Id & "B1")
        Next
    End Sub

    ' A control of the form by its name (both bill forms name theirs alike).
    Private Shared Function C(f As Form, name As String) As Object
        ' The search goes through nested child controls (True) and takes the first match; a name
        ' that is not found throws on (0).
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Messages(from As Integer) As String
        ' The list is read under its own lock. It yields the messages from index from onward
        ' joined by " | ", or an empty string when there are none.
        SyncLock ProgramDomain.Messages
            Return String.Join(" | ", ProgramDomain.Messages.Skip(from))
        End SyncLock
    End Function

    ' Opens the form from its menu and enters the member as a user does: the ID, then the password
    ' a new bill asks for.
    Private Shared Function OpenWithMember(formName As String) As Form
        Mdi()
        ' The products set up here are read into the program's lists as at its start.
        ProgramDomain.Ui(Sub() Load_MasterTables())
        Dim f = OpenFromMenu(formName)
        ProgramDomain.Ui(Sub()
                             C(f, "TxtPartyCode").Text = "R17M1"
                             ' Raising OnLostFocus runs the form's leave handler as if the user
                             ' tabbed away, which is what looks the member up. The password step
                             ' after it depends on this.
                             Raise(C(f, "TxtPartyCode"), "OnLostFocus", EventArgs.Empty)
                         End Sub)
        ProgramDomain.Ui(Sub()
                             C(f, "TxtPassword").Text = "pw17"
                             Raise(C(f, "TxtPassword"), "OnLostFocus", EventArgs.Empty)
                         End Sub)
        ' The shown name proves that both the ID step and the password step went through.
        Assert.Equal("R17 Member", ProgramDomain.Ui(Function() CStr(C(f, "TxtPartyName").Text)))
        Return f
    End Function

    ' Scans the barcodes (the search-type box switches to barcode entry on a double click), each
    ' with its quantity, and adds each line.
    Private Shared Sub AddLines(f As Form, ParamArray lines() As String)
        ProgramDomain.Ui(Sub() Raise(C(f, "TxtSType"), "OnDoubleClick", EventArgs.Empty))
        ' The arguments alternate barcode and quantity, so the count must be even; otherwise
        ' lines(k + 1) throws.
        For k = 0 To lines.Length - 1 Step 2
            Dim code = lines(k), qty = lines(k + 1)
            ProgramDomain.Ui(Sub()
                                 C(f, "TxtBarcode").Text = code
                                 ' Enter in the barcode box looks up the batch before the quantity
                                 ' is filled and the line is added.
                                 Raise(C(f, "TxtBarcode"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                             End Sub)
            ProgramDomain.Ui(Sub()
                                 C(f, "TxtQty").Text = qty
                                 C(f, "BtnAdd").PerformClick()
                             End Sub)
        Next
    End Sub

    ' Saves through the form's Save button, answering "Print Bill?" with print (Yes or No).
    Private Shared Sub Save(f As Form, print As String)
        Dim before = ProgramDomain.Messages.Count
        ' Answers are queued in the order the prompts appear: OK for the first prompt, then the
        ' Print Bill? answer.
        ProgramDomain.Answers.Enqueue("OK")
        ProgramDomain.Answers.Enqueue(print)
        ProgramDomain.Ui(Sub() C(f, "BtnSave").PerformClick())
        ProgramDomain.Settle(1000)
        ' The collected messages double as the failure text, so a failed save shows what the form
        ' said.
        Assert.True(Messages(before).StartsWith("Bill Generated Successfully."), Messages(before))
    End Sub

    ' The net payable, SGST, CGST and taxable amount the form shows.
    Private Shared Function Shown(f As Form) As Double()
        ' Val reads the leading number and gives 0 for empty text, so an empty box reads as 0.
        Return ProgramDomain.Ui(Function() {Val(C(f, "TxtNetPayable").Text), Val(C(f, "TxtTotalTaxAmt").Text), Val(C(f, "TxtTotalCGSTAmt").Text), Val(C(f, "TxtAmount").Text)})
    End Function

    ' The saved bill's lines and totals (net, SGST, CGST, member's form no.) and its cash payment.
    Private Shared Sub CheckRows(billTable As String, payTable As String, where As String, key As String, lines() As String, totals() As Decimal)
        ' The table and column names are joined into the SQL, while the key is passed as a
        ' parameter. Ordering by BillId keeps the lines in the order they were entered.
        Dim rows = Db.Table("SELECT BillNo,ProductId,Qty,Rate,Tax,TaxAmount,CGST,CGSTAmount,IGSTAmount,NetAmount,NetPayable,TotalTaxAmount,TotalCGSTAmount,FormNo FROM " & billTable & " WHERE " & where & "=@p0 ORDER BY BillId", key)
        ' Each line is rendered as text, for example 2 at 100 gives 200 net with 9% of 200 = 18
        ' for each of SGST and CGST.
        Assert.Equal(lines, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Format("{0} {1:0} x {2:0.00}: SGST {3:0}% {4:0.00} CGST {5:0}% {6:0.00} IGST {7:0.00} net {8:0.00}", r("ProductId"), r("Qty"), r("Rate"), r("Tax"), r("TaxAmount"), r("CGST"), r("CGSTAmount"), r("IGSTAmount"), r("NetAmount"))).ToArray())
        For Each r As DataRow In rows.Rows
            ' Every line repeats the bill's totals: net payable, SGST, CGST, and the member's
            ' FormNo 1701.
            Assert.Equal(totals, {CDec(r("NetPayable")), CDec(r("TotalTaxAmount")), CDec(r("TotalCGSTAmount")), CDec(r("FormNo"))})
        Next
        Dim pay = Db.Table("SELECT PayPrefix,Amount FROM " & payTable & " WHERE BillNo=@p0", CStr(rows.Rows(0)("BillNo")))
        Assert.Equal(1, pay.Rows.Count)
        ' There must be exactly one payment row: prefix C for cash, with the full net payable as
        ' its amount.
        Assert.Equal({"C", totals(0).ToString("0.00")}, {CStr(pay.Rows(0)(0)), CDec(pay.Rows(0)(1)).ToString("0.00")})
    End Sub

    ' Prints the bill on paper (RbA4Bill or RbPOSBill) from the print panel the save showed; the report viewer shows texts.
    Private Shared Sub CheckPrinted(f As Form, paper As String, ParamArray texts() As String)
        Dim before = ProgramDomain.Messages.Count
        ' The print panel only shows after the save was answered Yes to printing.
        Assert.True(ProgramDomain.Ui(Function() CBool(C(f, "PnlPrint").Visible)))
        ProgramDomain.Ui(Sub()
                             C(f, paper).Checked = True
                             C(f, "BtnPrint").PerformClick()
                         End Sub)
        ProgramDomain.Settle(1000)
        ' The newest viewer is taken. When none opened it is Nothing, and the assert then shows
        ' the messages raised since the click.
        Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().LastOrDefault())
        Assert.True(viewer IsNot Nothing, Messages(before))
        ' The viewer's first child control carries the rendered page text that the expected texts
        ' are searched in.
        Dim page = ProgramDomain.Ui(Function() viewer.ReportViewer.Controls(0).Text)
        For Each want In texts
            Assert.True(page.Contains(want), want & " not in:" & vbLf & page)
        Next
        ProgramDomain.Ui(Sub() viewer.Close())
    End Sub

    <Fact>
    Public Sub Distributor_bill_saves_two_lines_paid_in_cash_and_prints()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf RepurchaseBill)
    End Sub

    Private Shared Sub RepurchaseBill()
        ProgramDomain.Check(
            Sub()
                Dim f = OpenWithMember("FrmRepurchaseBill")
                AddLines(f, "R17P1B1", "2", "R17P2B1", "3")
                ' 2 x 118 + 3 x 236 tax-inclusive: 9% SGST and 9% CGST of 800.
                Assert.Equal({944.0, 72.0, 72.0, 800.0}, Shown(f))
                Save(f, "Yes")
                ' The bill is found as the highest BillNo among the member's bills (FCode R17M1).
                Dim billNo = CStr(Db.Scalar("SELECT MAX(BillNo) FROM TrnBillData WHERE FCode='R17M1'"))
                Assert.Matches("^VT/WR/TI/26-27/\d+$", billNo)
                ' 2 × 100 + 3 × 200 = 800 before tax, plus 72 + 72 of tax, gives 944.
                CheckRows("TrnBillData", "TrnPayModeDetail", "BillNo", billNo,
                          {"R17P1 2 x 100.00: SGST 9% 18.00 CGST 9% 18.00 IGST 0.00 net 200.00",
                           "R17P2 3 x 200.00: SGST 9% 54.00 CGST 9% 54.00 IGST 0.00 net 600.00"}, {944D, 72D, 72D, 1701D})
                ' The A4 bill shows the number, the member and address, both products, and the tax
                ' and totals.
                CheckPrinted(f, "RbA4Bill", billNo, "R17 Member", "Street 17", "R17 Soap", "R17 Oil", "CGST Amt.  72", "SGST Amt.  72", "Amount  800", "Total Amt  944")
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub Editable_distributor_bill_loads_a_saved_bill_changes_a_line_saves_and_prints()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf EditableBill)
    End Sub

    ' On receipt paper too, the edited bill prints its own tax.
    <Fact>
    Public Sub Editable_distributor_bill_prints_its_changed_tax_on_receipt_paper()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf EditableBillOnReceipt)
    End Sub

    Private Shared Sub EditableBill()
        ' After the edit: 3 × 100 + 3 × 200 = 900, 9% of that is 81 for each tax, and 900 + 162 =
        ' 1062.
        EditAndPrint("RbA4Bill", "R17 Member(IBC  ID: R17M1)", "Street 17, Mumbai", "R17 Soap", "R17 Oil", "CGST Amt.  81", "SGST Amt.  81", "Amount  900", "Total Amt  1062")
    End Sub

    Private Shared Sub EditableBillOnReceipt()
        ' Only the products and totals are checked on receipt paper, not the member's address
        ' lines.
        EditAndPrint("RbPOSBill", "R17 Soap", "R17 Oil", "CGST Amt.  81", "SGST Amt.  81", "Amount  900", "Total Amt  1062")
    End Sub

    Private Shared Sub EditAndPrint(paper As String, ParamArray texts() As String)
        ProgramDomain.Check(
            Sub()
                ' A distributor bill to edit, saved as a user saves it.
                Dim bill = OpenWithMember("FrmRepurchaseBill")
                AddLines(bill, "R17P1B1", "2", "R17P2B1", "3")
                ' Answering No skips the print panel, since only the edit is printed here.
                Save(bill, "No")
                ProgramDomain.Ui(Sub() bill.Close())
                ' The newest bill by BillId is taken. UserSBillNo is what the search box takes,
                ' and BillNo is the key of the edit rows.
                Dim saved = Db.Table("SELECT BillNo,UserSBillNo FROM TrnBillData WHERE FCode='R17M1' ORDER BY BillId DESC").Rows(0)

                Dim f = OpenFromMenu("FrmEditableRepurchaseBill")
                Dim before = ProgramDomain.Messages.Count
                ' F2 is raised on the form before the search box is filled and Enter loads the
                ' bill.
                ProgramDomain.Ui(Sub() Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F2)))
                ProgramDomain.Ui(Sub()
                                     C(f, "TxtSearchBillNo").Text = CStr(saved("UserSBillNo"))
                                     Raise(C(f, "TxtSearchBillNo"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 End Sub)
                Assert.True("R17 Member" = ProgramDomain.Ui(Function() CStr(C(f, "TxtPartyName").Text)), Messages(before))
                ' Rows counts the header row too, so minus 1 gives the two loaded lines.
                Assert.Equal(2, ProgramDomain.Ui(Function() CInt(C(f, "GridData").Rows) - 1))
                ' The first product's line changed to 3: here the quantity entered replaces the line's.
                AddLines(f, "R17P1B1", "3")
                ' 1062 is 900 plus 9% SGST and 9% CGST of 81 each.
                Assert.Equal({1062.0, 81.0, 81.0, 900.0}, Shown(f))
                Save(f, "Yes")
                ' The edit is saved to the edit tables, keyed by UserBillNo holding the original
                ' BillNo.
                CheckRows("TrnEditBillData", "TrnEditPayModeDetail", "UserBillNo", CStr(saved("BillNo")),
                          {"R17P1 3 x 100.00: SGST 9% 27.00 CGST 9% 27.00 IGST 0.00 net 300.00",
                           "R17P2 3 x 200.00: SGST 9% 54.00 CGST 9% 54.00 IGST 0.00 net 600.00"}, {1062D, 81D, 81D, 1701D})
                ' The edit keeps the bill's member and number (on A4; the receipt shows the edit's own number).
                CheckPrinted(f, paper, If(paper = "RbA4Bill", texts.Append(CStr(saved("BillNo"))), texts).ToArray())
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub Distributor_bill_with_no_line_saves_nothing()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf NoLine)
    End Sub

    Private Shared Sub NoLine()
        ProgramDomain.Check(
            Sub()
                ' Both tables are counted before the attempt so a save that should not happen
                ' shows as a changed count.
                Dim bills = CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData")), pays = CInt(Db.Scalar("SELECT COUNT(*) FROM TrnPayModeDetail"))
                Dim f = OpenWithMember("FrmRepurchaseBill")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() C(f, "BtnSave").PerformClick())
                ' With no lines the invoice amount is 0, and that message must be the only one
                ' raised.
                Assert.Equal("Please Check Invoice Amount.", Messages(before))
                Assert.Equal({bills, pays}, {CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData")), CInt(Db.Scalar("SELECT COUNT(*) FROM TrnPayModeDetail"))})
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    ' Get_WalletBalance, at the save, refuses a wallet payment above the member's
    ' balance (here spent elsewhere after the form showed it), and the bill is not saved.
    <Fact>
    Public Sub Distributor_bill_refuses_a_wallet_payment_above_the_balance()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf WalletAboveBalance)
    End Sub

    Private Shared Sub WalletAboveBalance()
        ProgramDomain.Check(
            Sub()
                ' A wallet credit of 100 for the member's FormNo 1701.
                Db.Exec("INSERT INTO M_CouponSalesDetail(FSessId,SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,EType) VALUES(1,0,1701,100,'R17W',GETDATE(),'R17M1','M','R17 wallet','W',1,'I')")
                Dim bills = CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData"))
                Dim f = OpenWithMember("FrmRepurchaseBill")
                AddLines(f, "R17P1B1", "1")
                ProgramDomain.Ui(Sub() C(f, "ChkBxWallet").Checked = True)
                Assert.Equal("100", ProgramDomain.Ui(Function() CStr(C(f, "TxtWAvailBal").Text)))
                ProgramDomain.Ui(Sub() C(f, "TxtWalletAmt").Text = "100")
                ' Cash is the remainder: 118 for one soap less the 100 from the wallet.
                Assert.Equal("18", ProgramDomain.Ui(Function() CStr(C(f, "TxtCashAmt").Text)))
                ' A debit of 60 leaves a balance of 40, now below the 100 already entered on the
                ' form.
                Db.Exec("INSERT INTO M_CouponSalesDetail(FSessId,SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,EType) VALUES(1,0,1701,-60,'R17W',GETDATE(),'R17M1','M','R17 spent','W',1,'I')")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() C(f, "BtnSave").PerformClick())
                Assert.Equal("Insufficient Wallet Balance.", Messages(before))
                ' No bill row was added, because the refusal came before saving.
                Assert.Equal(bills, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData")))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    ' The cheque date the user picks is the one saved with the bill, and the editable bill keeps it.
    <Fact>
    Public Sub Distributor_bill_paid_by_cheque_saves_the_cheque_date()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf ChequeDate)
    End Sub

    Private Shared Sub ChequeDate()
        ProgramDomain.Check(
            Sub()
                Dim f = OpenWithMember("FrmRepurchaseBill")
                AddLines(f, "R17P1B1", "1")
                ProgramDomain.Ui(Sub()
                                     C(f, "ChkBxChq").Checked = True
                                     C(f, "TxtChqNo").Text = "170517"
                                     C(f, "DTPChq").Value = New Date(2026, 1, 5)
                                     ' 118 is the full price of one soap with tax, paid wholly by
                                     ' cheque.
                                     C(f, "TxtChqAmt").Text = "118"
                                 End Sub)
                Save(f, "No")
                ProgramDomain.Ui(Sub() f.Close())
                Dim saved = Db.Table("SELECT BillNo,UserSBillNo,ChDate FROM TrnBillData WHERE FCode='R17M1' ORDER BY BillId DESC").Rows(0)
                ' .Date drops any time part before comparing.
                Assert.Equal(New Date(2026, 1, 5), CDate(saved("ChDate")).Date)

                Dim e = OpenFromMenu("FrmEditableRepurchaseBill")
                ProgramDomain.Ui(Sub() Raise(e, "OnKeyDown", New KeyEventArgs(Keys.F2)))
                ProgramDomain.Ui(Sub()
                                     C(e, "TxtSearchBillNo").Text = CStr(saved("UserSBillNo"))
                                     Raise(C(e, "TxtSearchBillNo"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 End Sub)
                ' The loaded bill keeps its cheque payment ticked, so saving it carries the cheque
                ' date over.
                Assert.True(ProgramDomain.Ui(Function() CBool(C(e, "ChkBxChq").Checked)))
                Save(e, "No")
                ' MAX covers every edit row of the bill; all are expected to carry the same date.
                Assert.Equal(New Date(2026, 1, 5), CDate(Db.Scalar("SELECT MAX(ChDate) FROM TrnEditBillData WHERE UserBillNo=@p0", CStr(saved("BillNo")))).Date)
                ProgramDomain.Ui(Sub() e.Close())
            End Sub)
    End Sub

    ' A second scan of a batch already billed is checked against the stock with the line's
    ' quantity once: 50 and then 30 of the 100 in stock make one line of 80.
    <Fact>
    Public Sub Distributor_bill_takes_a_second_scan_of_a_batch_within_stock()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf SecondScan)
    End Sub

    Private Shared Sub SecondScan()
        ProgramDomain.Check(
            Sub()
                Dim f = OpenWithMember("FrmRepurchaseBill")
                Dim before = ProgramDomain.Messages.Count
                ' The same batch is scanned twice: 50, then 30.
                AddLines(f, "R17P2B1", "50", "R17P2B1", "30")
                ' No message means the second scan was not refused for stock.
                Assert.Equal("", Messages(before))
                ' Row 1 holds a single line for the product whose quantity column shows 80, rather
                ' than a second line.
                Assert.Equal({"R17P2", "80"}, ProgramDomain.Ui(Function() {CStr(C(f, "GridData").Cell(1, 1).Text), CStr(C(f, "GridData").Cell(1, FrmRepurchaseBill.ClmNo_Qty).Text)}))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
