' Challan, purchase invoice and stockist-order receive, each from its menu item to its
' saved rows, stock and print; a challan quantity above stock is refused. Setup rows carry the prefix 20.
Imports POS_VelraTec

Public Class StockJobTests

    ''' <summary>A product with a barcode and stock at the head office (SoldBy WR), and a stockist party.</summary>
    Private Shared Sub SetUpProduct(stock As Integer)
        ' Deletes run before the inserts, so each run starts with only this product, barcode,
        ' stock and party; challans to 20P1 are removed too, so the count checks see only this
        ' run's challan.
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId='20PRD1'; DELETE FROM M_BarcodeMaster WHERE ProdId='20PRD1'; DELETE FROM Im_CurrentStock WHERE ProdId='20PRD1'; DELETE FROM M_LedgerMaster WHERE PartyCode='20P1'; DELETE FROM TrnChallanDetail WHERE ChallanTo='20P1'; DELETE FROM TrnChallanMain WHERE ChallanTo='20P1'")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('20PRD1','Setup20 Soap',60,50,0,'N','N','P','Y')")
        ' Barcode V20BC1 contains letters, and TypeCell must carry them into the cell unchanged.
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,ActiveStatus) VALUES('20PRD1','B20','V20BC1',60,50,'Y')")
        ' The stock comes in as @p0, so each test chooses it: 20 for a normal challan, 2 for the
        ' refused one and 10 for the stockist order.
        Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','20OPEN',GETDATE(),'WR','20PRD1','B20','V20BC1',@p0,'I','OP','Y','P')", stock)
        ' GroupId 3 is the group FillChallan selects before it picks this party.
        Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,Address1,MobileNo,ActiveStatus) VALUES('20P1','Setup20 Stockist',3,1,'Market Road','9000000020','Y')")
    End Sub

    Private Shared Sub Enter(ctrl As Control)
        ' Raises KeyDown with Enter directly on the control, without a real key press.
        Raise(ctrl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Clicks a grid cell, types text there as the window system hands a quick typist's keys to
    ''' the grid (each reaching it before the editor has the focus), then presses Enter.</summary>
    Private Shared Sub TypeCell(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        ProgramDomain.Ui(Sub()
                             ' The cell's centre in grid coordinates is the summed widths of the
                             ' columns before col plus half of col's width; for example, columns
                             ' of 30 and 100 give x = 30 + 50 = 80 for column 1, and y is worked
                             ' out the same way from row heights.
                             Dim x = Enumerable.Range(0, col).Sum(Function(c) grid.Column(c).Width) + grid.Column(col).Width \ 2
                             Dim y = Enumerable.Range(0, row).Sum(Function(r) grid.Row(r).Height) + grid.Row(row).Height \ 2
                             ' A left button press at that point picks the cell, as a user's click
                             ' would.
                             Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
                         End Sub)
        ' Send, not SendWait: SendWait hands the keys over itself, past the form's key handling (mnemonics).
        ProgramDomain.Ui(Sub() SendKeys.Send(text))
        ' The Enter after the text commits the cell.
        ProgramDomain.Ui(Sub() SendKeys.Send("{ENTER}"))
    End Sub

    ''' <summary>Ticks a CheckBox cell with the space bar, as a user does.</summary>
    Private Shared Sub Tick(grid As FlexCell.Grid, row As Integer, col As Integer)
        ' Focus goes to column 0 first, so moving into the check column is a real change of cell.
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        ' The space key is sent to the grid while the check cell has the focus.
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(" "c))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor; moving on commits it (CellChange).</summary>
    Private Shared Sub TypeEdit(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        ' Moving through column 0 ensures the target cell really receives the focus.
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        ' The first character opens the editor; an empty text would throw on text(0).
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(text(0)))
        ' The visible child control is the open editor, and it takes the full text before the move
        ' back to column 0 commits it.
        grid.Controls.Cast(Of Control)().First(Function(x) x.Visible).Text = text
        grid.Cell(row, 0).SetFocus()
    End Sub

    ''' <summary>Closes this class's forms and report viewers that a failed test left open, so the next test starts clean.</summary>
    Private Shared Sub CloseLeftovers()
        ProgramDomain.Ui(Sub()
                             ' The matching forms are copied with ToList before any is closed,
                             ' since closing changes the OpenForms collection being walked.
                             For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is FrmChallan OrElse TypeOf x Is FrmPI OrElse TypeOf x Is FrmStockiestOrderRecv OrElse TypeOf x Is FrmReportViewer).ToList()
                                 f.Close()
                             Next
                         End Sub)
    End Sub

    Private Shared Function StockOf(prodId As String) As Double
        ' WR's net stock of the product over every row, or 0 when it has none.
        Return CDbl(Db.Scalar("SELECT ISNULL(SUM(Qty),0) FROM Im_CurrentStock WHERE FCode='WR' AND ProdId=@p0", prodId))
    End Function

    ''' <summary>Opens the challan, picks the stockist party and enters qty of the product.</summary>
    Private Shared Function FillChallan(qty As String) As FrmChallan
        Dim f = CType(OpenFromMenu("FrmChallan"), FrmChallan)
        ProgramDomain.Ui(Sub()
                             ' Challan For, group and party are set in that order, with LostFocus
                             ' raised after each, so each step's leave handling has run before the
                             ' next value is set.
                             f.CmbChallanFor.SelectedValue = "P"
                             Raise(f.CmbChallanFor, "OnLostFocus", EventArgs.Empty)
                             f.CmbGroup.SelectedValue = 3
                             Raise(f.CmbGroup, "OnLostFocus", EventArgs.Empty)
                             f.cmbParty.SelectedValue = "20P1"
                             Raise(f.cmbParty, "OnLostFocus", EventArgs.Empty)
                         End Sub)
        ' A barcode with letters: they land in the cell, and its first Enter fills the line.
        TypeCell(f.GridData, 1, 1, "V20BC1")
        ' The barcode must stay exactly as typed, and the product id must appear in column 2 after
        ' that first Enter.
        Assert.Equal("V20BC1", ProgramDomain.Ui(Function() f.GridData.Cell(1, 1).Text))
        Assert.Equal("20PRD1", ProgramDomain.Ui(Function() f.GridData.Cell(1, 2).Text))
        ' Column 7 takes the quantity; a quantity above stock is refused here already, before any
        ' save.
        TypeCell(f.GridData, 1, 7, qty)
        Return f
    End Function

    <Fact>
    Public Sub Challan_saves_its_rows_takes_the_stock_out_and_prints()
        ProgramDomain.Pos.Run(AddressOf Challan)
    End Sub

    Private Shared Sub Challan()
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                SetUpProduct(20)
                ' Takes 12 of the 20 in stock.
                Dim f = FillChallan("12")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Answers.Enqueue("OK")
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ProgramDomain.Settle(2000)
                Dim said = ProgramDomain.Messages.Skip(before).ToList()
                Dim main = Db.Table("SELECT ChallanNo,ChallanTo,TotalQty,NetPayable FROM TrnChallanMain WHERE ChallanTo='20P1'")
                Assert.Equal(1, main.Rows.Count)
                Dim no = CStr(main.Rows(0)("ChallanNo"))
                Assert.StartsWith("CH/WR/", no)
                Assert.Contains("Challan has been generated Successfully & Challan No.: " & no, said)
                ' 12 at DP 50 gives NetPayable 600.
                Assert.Equal(600D, CDec(main.Rows(0)("NetPayable")))
                Dim lines = Db.Table("SELECT ProdId,BatchNo,Qty,Rate FROM TrnChallanDetail WHERE ChallanNo=@p0", no)
                Assert.Equal(1, lines.Rows.Count)
                Assert.Equal("20PRD1", CStr(lines.Rows(0)("ProdId")).Trim())
                Assert.Equal(12D, CDec(lines.Rows(0)("Qty")))
                ' 20 − 12 leaves 8 at WR.
                Assert.Equal(8.0, StockOf("20PRD1"))
                Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().FirstOrDefault())
                Assert.NotNull(viewer)
                ProgramDomain.Ui(Sub()
                                     viewer.Close()
                                     f.Close()
                                 End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_challan_quantity_above_stock_is_refused()
        ProgramDomain.Pos.Run(AddressOf ChallanAboveStock)
    End Sub

    Private Shared Sub ChallanAboveStock()
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                SetUpProduct(2)
                ' Counted before FillChallan, because the stock message appears while the quantity
                ' is entered, not at save.
                Dim before = ProgramDomain.Messages.Count
                Dim f = FillChallan("5")
                Assert.Contains("Stock Not Available Plz Adjust Quantity", ProgramDomain.Messages.Skip(before))
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ' With the quantity refused the challan carries no amount, so the save stops with
                ' this message.
                Assert.Contains("Please Check Challan Amount.", ProgramDomain.Messages.Skip(before))
                Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnChallanMain WHERE ChallanTo='20P1'")))
                ' The 2 set up are untouched.
                Assert.Equal(2.0, StockOf("20PRD1"))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    ''' <summary>The program's own load of its master lists (as at login), so the rows set up here are in them.</summary>
    Private Shared Sub ReloadMasters()
        ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
    End Sub

    <Fact>
    Public Sub Purchase_invoice_saves_the_inward_rows()
        ProgramDomain.Pos.Run(AddressOf PurchaseInvoice)
    End Sub

    Private Shared Sub PurchaseInvoice()
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                ' Removes both products, the barcode, tax, supplier, inward rows and stock from
                ' any earlier run.
                Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('20PRD2','20PRD3'); DELETE FROM M_BarcodeMaster WHERE ProdId='20PRD2'; DELETE FROM M_TaxMaster WHERE ProdCode='20PRD2'; DELETE FROM M_LedgerMaster WHERE PartyCode='20S1'; DELETE FROM M_InwardData WHERE SupplierCode='20S1'; DELETE FROM Im_CurrentStock WHERE ProdId='20PRD2'")
                ' A product already in stock (the batch list offers batches with stock), bought again.
                Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','20OPEN',GETDATE(),'WR','20PRD2','B20P','20BC2',2,'I','OP','Y','P')")
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,PurchaseRate,BV,IsCardIssue,IsDiscount,ProductType,ItemType,ActiveStatus) VALUES('20PRD2','Setup20 Oil',60,50,40,0,'N','N','P','P','Y')")
                ' Ghee also matches the name search, so the search finds two products and the Down
                ' keys choose between them.
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,PurchaseRate,BV,IsCardIssue,IsDiscount,ProductType,ItemType,ActiveStatus) VALUES('20PRD3','Setup20 Ghee',90,80,70,0,'N','N','P','P','Y')")
                Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,PRate,MRP,DP,ActiveStatus) VALUES('20PRD2','B20P','20BC2',40,60,50,'Y')")
                ' 5% VAT for state 1, the supplier's StateCode; this is the Tax checked on the
                ' saved row.
                Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ProdName,VatTax,CSTTax,ActiveStatus) VALUES('20PRD2',1,'Setup20 Oil',5,2,'Y')")
                Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,ActiveStatus) VALUES('20S1','Setup20 Supplier',5,1,'Y')")
                ' Reloaded so the new supplier and products appear in the program's lists.
                ReloadMasters()
                Dim f = CType(OpenFromMenu("FrmPI"), FrmPI)
                Dim main = Mdi()
                ' The user clicks into the new window, should another window hold the focus.
                ProgramDomain.Ui(Sub() f.Activate())
                ProgramDomain.Ui(Sub() f.TxtSupplierName.Text = "Setup20 Supplier")
                ' Down on the name box shows the matches in the main window's GridData, and Enter
                ' there picks the row and fills the supplier code.
                ProgramDomain.Ui(Sub() Raise(f.TxtSupplierName, "OnKeyDown", New KeyEventArgs(Keys.Down)))
                ProgramDomain.Ui(Sub() Enter(main.GridData))
                Assert.Equal("20S1", ProgramDomain.Ui(Function() f.TxtSuppCode.Text))
                ' The receiving party is found the same way and must resolve to WR.
                ProgramDomain.Ui(Sub() f.TxtPartyName.Text = "VelraTec Head Office")
                ProgramDomain.Ui(Sub() Raise(f.TxtPartyName, "OnKeyDown", New KeyEventArgs(Keys.Down)))
                ProgramDomain.Ui(Sub() Enter(main.GridData))
                Assert.Equal("WR", ProgramDomain.Ui(Function() f.TxtPartyCode.Text))
                ' The product is the second of those found by part of its name (Ghee, Oil),
                ' taken with Down, Down and Enter typed in the name box.
                CustomerBillTests.Click(f.TxtProdName)
                Xdotool("type setup20")
                Xdotool("key Down Down Return")
                ProgramDomain.Settle()
                Assert.Equal("Setup20 Oil", ProgramDomain.Ui(Function() f.TxtProdName.Text))
                ProgramDomain.Ui(Sub() f.TxtQty.Text = "4")
                ' Adds the four units as one line.
                ProgramDomain.Ui(Sub() f.BtnAdd.PerformClick())
                ' A cash discount below one rupee, keyed in one character at a time as the box takes typed keys.
                ProgramDomain.Ui(Sub()
                                     ' Each SelectedText assignment inserts one character at the
                                     ' caret, so the box passes through 0, then 0., then 0.5, as
                                     ' it would when typed.
                                     For Each ch In "0.5"
                                         f.TxtCashDiscAmt.SelectedText = ch
                                     Next
                                 End Sub)
                Assert.Equal(0.5, Val(ProgramDomain.Ui(Function() f.TxtCashDiscAmt.Text)))
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Contains("Purchase Invoice Generated Successfully.", ProgramDomain.Messages.Skip(before))
                Dim rows = Db.Table("SELECT GrNo,InwardNo,ProdCode,BatchNo,Qty,PRate,Tax,TotalAmt,NetPayable FROM M_InwardData WHERE SupplierCode='20S1'")
                Assert.Equal(1, rows.Rows.Count)
                Assert.Equal("20PRD2", CStr(rows.Rows(0)("ProdCode")).Trim())
                Assert.Equal("B20P", CStr(rows.Rows(0)("BatchNo")).Trim())
                Assert.Equal(4D, CDec(rows.Rows(0)("Qty")))
                Assert.Equal(40D, CDec(rows.Rows(0)("PRate")))
                Assert.Equal(5D, CDec(rows.Rows(0)("Tax")))
                ' Traced: 4 × PRate 40 = 160, plus 5% tax of 8, gives TotalAmt 168.
                Assert.Equal(168D, CDec(rows.Rows(0)("TotalAmt")))
                Assert.StartsWith("PI/WR/", CStr(rows.Rows(0)("InwardNo")))
                ' The 2 already in stock plus the 4 bought gives 6.
                Assert.Equal(6.0, StockOf("20PRD2"))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub Stockist_order_is_billed_marked_and_printed()
        ProgramDomain.Pos.Run(AddressOf StockistOrder)
    End Sub

    ' A line the party ordered at a full discount (a free item) is billed at nothing and printed too.
    <Fact>
    Public Sub Stockist_order_with_a_fully_discounted_line_is_billed_and_printed()
        ProgramDomain.Pos.Run(AddressOf StockistOrderFree)
    End Sub

    Private Shared Sub StockistOrder()
        ' No discount: 3 × rate 50 gives 150 payable.
        BillStockistOrder(0, 150D)
    End Sub

    Private Shared Sub StockistOrderFree()
        ' A 100% discount bills the same 3 × 50 at 0.
        BillStockistOrder(100, 0D)
    End Sub

    Private Shared Sub BillStockistOrder(discPer As Integer, netPayable As Decimal)
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                SetUpProduct(10)
                ' The order is placed in the latest fiscal session, so the bill's PSessId can be
                ' checked against it.
                Dim fs = CInt(Db.Scalar("SELECT TOP 1 FSessId FROM M_FiscalMaster ORDER BY FSessId DESC"))
                Db.Exec("DELETE FROM M_CourierMaster WHERE CourierId=2020; DELETE FROM TrnPartyOrderMain WHERE OrderNo='20ORD1'; DELETE FROM TrnPartyOrderDetail WHERE OrderNo='20ORD1'; DELETE FROM TrnBillData WHERE OrderNo='20ORD1'")
                Db.Exec("INSERT INTO M_CourierMaster(CourierId,CourierName,ActiveStatus) VALUES(2020,'Setup20 Courier','Y')")
                ' A confirmed order (IsConfirm Y) in status P for 150, from 20P1 to WR.
                Db.Exec("INSERT INTO TrnPartyOrderMain(OrderNo,SOrderNo,OrderBy,OrderTo,OrderDate,FSessId,GroupId,IsConfirm,Status,TotalAmount,ChNo,ChDate,ChAmt,BankName,PartyName,StateCode) VALUES('20ORD1','1','20P1','WR',GETDATE(),@p0,3,'Y','P',150,'',GETDATE(),0,'','Setup20 Stockist',1)", fs)
                ' One line of 3 at rate 50, with the discount taken from the caller; RemQty is 0.
                Db.Exec("INSERT INTO TrnPartyOrderDetail(OrderNo,OrderBy,ProductCode,ProductName,Qty,RemQty,Rate,Tax,TaxType,CardStatus,MRP,DP,DiscPer,IsKit,ProdType,OfferUID,Status) VALUES('20ORD1','20P1','20PRD1','Setup20 Soap',3,0,50,0,'V','N',60,50,@p0,'N','P',0,'P')", discPer)
                ReloadMasters()
                Dim f = CType(OpenFromMenu("FrmStockiestOrderRecv"), FrmStockiestOrderRecv)
                ' The order row is found by the number in column 2, because other orders may be
                ' listed; the search starts at row 1 because row 0 is the header.
                Dim row = ProgramDomain.Ui(Function() Enumerable.Range(1, f.GridData.Rows - 1).First(Function(r) f.GridData.Cell(r, 2).Text = "20ORD1"))
                ' Ticking the order and then its first detail line marks what gets billed.
                ProgramDomain.Ui(Sub() Tick(f.GridData, row, 1))
                ProgramDomain.Ui(Sub() Tick(f.GridDetail, 1, 1))
                ProgramDomain.Ui(Sub()
                                     f.GridDetail.Cell(1, 5).SetFocus()
                                     Enter(f.GridDetail)
                                 End Sub)
                ' Bills all 3 ordered, so the stock of 10 drops to 7.
                ProgramDomain.Ui(Sub() TypeEdit(f.GridDetail, 1, 8, "3"))
                ' The courier set up above, id 2020.
                ProgramDomain.Ui(Sub() f.CmbCourier.SelectedValue = 2020)
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Answers.Enqueue("OK")
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ProgramDomain.Settle(2000)
                Assert.Contains("Party Bill Generated Successfully.", ProgramDomain.Messages.Skip(before))
                Dim bill = Db.Table("SELECT BillNo,FCode,ProductId,BatchNo,Qty,NetPayable,PSessId FROM TrnBillData WHERE OrderNo='20ORD1'")
                Assert.Equal(1, bill.Rows.Count)
                Assert.Equal("20P1", CStr(bill.Rows(0)("FCode")).Trim())
                Assert.Equal("B20", CStr(bill.Rows(0)("BatchNo")).Trim())
                Assert.Equal(3D, CDec(bill.Rows(0)("Qty")))
                Assert.Equal(netPayable, CDec(bill.Rows(0)("NetPayable")))
                ' The bill line keeps the session of the order it was billed from.
                Assert.Equal(fs, CInt(bill.Rows(0)("PSessId")))
                Dim order = Db.Table("SELECT BillNo,Status FROM TrnPartyOrderMain WHERE OrderNo='20ORD1'")
                Assert.Equal(CStr(bill.Rows(0)("BillNo")), CStr(order.Rows(0)("BillNo")))
                ' Billing writes the bill number onto the order and moves its status from P to C.
                Assert.Equal("C", CStr(order.Rows(0)("Status")).Trim())
                Assert.Equal(7.0, StockOf("20PRD1"))
                Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().FirstOrDefault())
                ' If this fails, the assertion text lists the messages shown since the save.
                Assert.True(viewer IsNot Nothing, String.Join(" | ", ProgramDomain.Messages.Skip(before)))
                ProgramDomain.Ui(Sub()
                                     viewer.Close()
                                     f.Close()
                                 End Sub)
            End Sub)
    End Sub
End Class
