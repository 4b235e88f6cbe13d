' The purchase order receive, from its menu item to its saved inward rows and stock; a
' line without a batch is refused. A receipt leaves the order what remains of it. Setup rows
' carry the prefix 24PO.
Imports POS_VelraTec

''' <summary>
''' Each test runs its body through ProgramDomain.Pos.Run and ProgramDomain.Check. Both tests work
''' on the same fixed rows: order 24PO1, products 24PRD1 and 24PRD2, and supplier 24S1. FillReceive
''' rebuilds these through SetUpOrder every time, so each test starts from an untouched pending
''' order with no stock.
''' </summary>
Public Class PurchaseOrderTests

    ''' <summary>Two products with a batch and barcode, a supplier, and its pending order of 5 at 40 and 3 at 20 to the head office.</summary>
    Private Shared Sub SetUpOrder()
        ' The order rows take the highest FSessId in M_FiscalMaster. CInt fails when that table
        ' has no rows, because the scalar then comes back empty.
        Dim fs = CInt(Db.Scalar("SELECT TOP 1 FSessId FROM M_FiscalMaster ORDER BY FSessId DESC"))
        ' Earlier runs' rows go first, including inward rows and every Im_CurrentStock row of both
        ' products whatever their FCode, so StockOf starts at 0 and later counts equal what was
        ' received.
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('24PRD1','24PRD2'); DELETE FROM M_BarcodeMaster WHERE ProdId IN ('24PRD1','24PRD2'); DELETE FROM Im_CurrentStock WHERE ProdId IN ('24PRD1','24PRD2'); DELETE FROM M_LedgerMaster WHERE PartyCode='24S1'; DELETE FROM M_InwardData WHERE OrderNo='24PO1'; DELETE FROM TrnPurchaseOrderMain WHERE OrderNo='24PO1'; DELETE FROM TrnPurchaseOrderDetail WHERE OrderNo='24PO1'")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,PurchaseRate,BV,IsCardIssue,IsDiscount,ProductType,ItemType,ActiveStatus) VALUES('24PRD1','Setup24 Rice',60,50,40,0,'N','N','P','P','Y')")
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,PRate,MRP,DP,ActiveStatus) VALUES('24PRD1','B24','24BC1',40,60,50,'Y')")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,PurchaseRate,BV,IsCardIssue,IsDiscount,ProductType,ItemType,ActiveStatus) VALUES('24PRD2','Setup24 Dal',30,25,20,0,'N','N','P','P','Y')")
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,PRate,MRP,DP,ActiveStatus) VALUES('24PRD2','B24','24BC2',20,30,25,'Y')")
        Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,ActiveStatus) VALUES('24S1','Setup24 Supplier',5,1,'Y')")
        ' The header totals agree with the two detail lines below: 5 + 3 = 8 ordered and still
        ' remaining, and 5 × 40 + 3 × 20 = 260.
        Db.Exec("INSERT INTO TrnPurchaseOrderMain(OrderNo,OrderBy,OrderDate,FSessId,PartyCode,PartyName,SuppCode,SuppName,Status,ActiveStatus,TotalOrdQty,TotalDispQty,TotalRemQty,TotalAmount) VALUES('24PO1','WR',GETDATE(),@p0,'WR','VelraTec Head Office','24S1','Setup24 Supplier','P','Y',8,0,8,260)", fs)
        ' RemQty starts equal to Qty (5) since nothing has been received; each receipt lowers it,
        ' and the asserts later read it back.
        Db.Exec("INSERT INTO TrnPurchaseOrderDetail(OrderNo,OrderBy,FSessId,PartyCode,ProdId,ProductName,Qty,RemQty,PRate,MRP,DP,Amount,MfgDate,ExpDate,Status) VALUES('24PO1','WR',@p0,'WR','24PRD1','Setup24 Rice',5,5,40,60,50,200,GETDATE(),DATEADD(year,1,GETDATE()),'P')", fs)
        Db.Exec("INSERT INTO TrnPurchaseOrderDetail(OrderNo,OrderBy,FSessId,PartyCode,ProdId,ProductName,Qty,RemQty,PRate,MRP,DP,Amount,MfgDate,ExpDate,Status) VALUES('24PO1','WR',@p0,'WR','24PRD2','Setup24 Dal',3,3,20,30,25,60,GETDATE(),DATEADD(year,1,GETDATE()),'P')", fs)
        ' Reloads the program's master lists after the inserts, so the new products and supplier
        ' are known to the form opened next.
        ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
    End Sub

    ''' <summary>Ticks a CheckBox cell with the space bar, as a user does.</summary>
    Private Shared Sub Tick(grid As FlexCell.Grid, row As Integer, col As Integer)
        ' Focusing column 0 first makes the move to the target column a real change of cell, even
        ' when the target already had focus.
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(" "c))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor; moving on commits it (CellChange).</summary>
    Private Shared Sub TypeEdit(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        ' The first character's key press opens the grid's editor; the next line then puts the
        ' whole text into it, so text must not be empty or text(0) throws.
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(text(0)))
        ' The editor is taken as the grid's first visible child control.
        grid.Controls.Cast(Of Control)().First(Function(x) x.Visible).Text = text
        ' Leaving the cell is what commits the typed value; without this step the cell keeps its
        ' old text.
        grid.Cell(row, 0).SetFocus()
    End Sub

    ''' <summary>Moves to a grid cell and types keys there as the window system sends them, then Enter.</summary>
    Private Shared Sub SendCell(grid As FlexCell.Grid, row As Integer, col As Integer, keys As String)
        ' SendKeys delivers to whatever control has focus, so the focus move runs first, each step
        ' in its own Ui call, with Enter sent last.
        ProgramDomain.Ui(Sub() grid.Cell(row, col).SetFocus())
        ProgramDomain.Ui(Sub() SendKeys.Send(keys))
        ProgramDomain.Ui(Sub() SendKeys.Send("{ENTER}"))
    End Sub

    Private Shared Function StockOf(prodId As String) As Double
        ' Only head-office stock (FCode WR) is summed; ISNULL turns no rows into 0 instead of
        ' NULL.
        Return CDbl(Db.Scalar("SELECT ISNULL(SUM(Qty),0) FROM Im_CurrentStock WHERE FCode='WR' AND ProdId=@p0", prodId))
    End Function

    ''' <summary>Opens the form, ticks the order and its two lines and enters the received quantities (and the batch).</summary>
    Private Shared Function FillReceive(batch As String) As FrmPurchaseOrderRecv
        ' Any receive form left open by an earlier test is closed, so the form opened below is
        ' fresh and lists the newly set up order.
        ProgramDomain.Ui(Sub()
                             For Each f0 In Application.OpenForms.OfType(Of FrmPurchaseOrderRecv)().ToList()
                                 f0.Close()
                             Next
                         End Sub)
        SetUpOrder()
        Dim f = CType(OpenFromMenu("FrmPurchaseOrderRecv"), FrmPurchaseOrderRecv)
        Dim row = OrderRow(f)
        ' Ticking the order's row fills GridDetail with its lines; the two asserts fix row 1 as
        ' the rice and row 2 as the dal, which the loop relies on.
        ProgramDomain.Ui(Sub() Tick(f.GridData, row, 1))
        Assert.Equal("24PRD1", ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 2).Text))
        Assert.Equal("24PRD2", ProgramDomain.Ui(Function() f.GridDetail.Cell(2, 2).Text))
        For Each line In {1, 2}
            ProgramDomain.Ui(Sub() Tick(f.GridDetail, line, 1))
            ' Column 17 is the received quantity: 4 of the 5 rice, leaving 1, and all 3 dal. That
            ' gives a net payable of 4 × 40 + 3 × 20 = 220.
            ProgramDomain.Ui(Sub() TypeEdit(f.GridDetail, line, 17, If(line = 1, "4", "3")))
            ' An empty batch skips the batch column entirely, which is how NoBatch gets its
            ' refusal.
            If batch <> "" Then ProgramDomain.Ui(Sub() TypeEdit(f.GridDetail, line, 5, batch))
        Next
        Return f
    End Function

    ''' <summary>The order's row in the form's order list, 0 when it is not listed.</summary>
    Private Shared Function OrderRow(f As FrmPurchaseOrderRecv) As Integer
        ' The scan starts at row 1, past the header row. When no row's column 2 matches,
        ' FirstOrDefault gives Integer's default 0; it also gives 0 when the grid has only its
        ' header (Range(1, 0) is empty).
        Return ProgramDomain.Ui(Function() Enumerable.Range(1, f.GridData.Rows - 1).FirstOrDefault(Function(r) f.GridData.Cell(r, 2).Text = "24PO1"))
    End Function

    <Fact>
    Public Sub Received_order_saves_the_inward_rows_and_the_stock()
        ProgramDomain.Pos.Run(AddressOf Receive)
    End Sub

    Private Shared Sub Receive()
        ProgramDomain.Check(
            Sub()
                Dim f = FillReceive("B24")
                ' 220 is the 160 of the rice plus the 60 of the dal, as typed by FillReceive.
                Assert.Equal("220", ProgramDomain.Ui(Function() f.TxtNetPayable.Text))
                ' Letters typed into Short Qty and Mfg.Date of a line are not taken.
                Dim mfg = ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 7).Text)
                ' The date cell's text is read beforehand so its unchanged value can be compared
                ' after the letters are sent.
                SendCell(f.GridDetail, 1, 18, "sr")
                SendCell(f.GridDetail, 1, 7, "W1bad")
                Assert.Equal("0", ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 18).Text))
                Assert.Equal(mfg, ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 7).Text))
                ' Messages are counted before the click so only those raised by this save are
                ' searched.
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Contains("Purchase Invoice Generated Successfully.", ProgramDomain.Messages.Skip(before))
                ' Ordering by ProdCode makes row 0 the rice and row 1 the dal.
                Dim rows = Db.Table("SELECT InwardNo,SupplierCode,ProdCode,BatchNo,Barcode,Qty,PRate,Amount,TotalAmt,NetPayable,OrdQty,RemQty FROM M_InwardData WHERE OrderNo='24PO1' ORDER BY ProdCode")
                Assert.Equal(2, rows.Rows.Count)
                Assert.Equal("24S1", CStr(rows.Rows(0)("SupplierCode")).Trim())
                Assert.Equal("24PRD1", CStr(rows.Rows(0)("ProdCode")).Trim())
                Assert.Equal("B24", CStr(rows.Rows(0)("BatchNo")).Trim())
                Assert.Equal("24BC1", CStr(rows.Rows(0)("Barcode")).Trim())
                Assert.Equal(4D, CDec(rows.Rows(0)("Qty")))
                Assert.Equal(40D, CDec(rows.Rows(0)("PRate")))
                ' TotalAmt is the line's own 4 × 40 = 160, while NetPayable carries the whole
                ' receipt's 220.
                Assert.Equal(160D, CDec(rows.Rows(0)("TotalAmt")))
                Assert.Equal(220D, CDec(rows.Rows(0)("NetPayable")))
                ' 1 is 5 ordered less 4 received.
                Assert.Equal(1D, CDec(rows.Rows(0)("RemQty")))
                Assert.Equal("24PRD2", CStr(rows.Rows(1)("ProdCode")).Trim())
                Assert.Equal("24BC2", CStr(rows.Rows(1)("Barcode")).Trim())
                Assert.Equal(3D, CDec(rows.Rows(1)("Qty")))
                ' Stock was cleared in setup, so it now equals exactly the quantities received.
                Assert.Equal(4.0, StockOf("24PRD1"))
                Assert.Equal(3.0, StockOf("24PRD2"))
                ' The rice's 1 is left (P), the dal is closed (C); opened again, the order
                ' shows 7 received and 1 left and offers only the rice's 1, whose receipt closes it.
                Assert.Equal("1.00 P|0.00 C", String.Join("|", Db.Table("SELECT RemQty,Status FROM TrnPurchaseOrderDetail WHERE OrderNo='24PO1' ORDER BY ProdId").Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0)).ToString("0.00") & " " & CStr(r(1)))))
                ProgramDomain.Ui(Sub() f.Close())
                f = CType(OpenFromMenu("FrmPurchaseOrderRecv"), FrmPurchaseOrderRecv)
                Dim row = OrderRow(f)
                ' Column 9 shows 7 received (4 + 3) and column 10 shows 1 left (8 − 7).
                Assert.Equal(7.0, ProgramDomain.Ui(Function() f.GridData.Cell(row, 9).DoubleValue))
                Assert.Equal(1.0, ProgramDomain.Ui(Function() f.GridData.Cell(row, 10).DoubleValue))
                ProgramDomain.Ui(Sub() Tick(f.GridData, row, 1))
                Assert.Equal("24PRD1", ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 2).Text))
                ' Column 16 holds what remains to receive on the line, here the rice's 1.
                Assert.Equal(1.0, ProgramDomain.Ui(Function() f.GridDetail.Cell(1, 16).DoubleValue))
                ' An empty product cell in row 2 shows that no second line was listed.
                Assert.Equal("", ProgramDomain.Ui(Function() f.GridDetail.Cell(2, 2).Text))
                ProgramDomain.Ui(Sub() Tick(f.GridDetail, 1, 1))
                ProgramDomain.Ui(Sub() TypeEdit(f.GridDetail, 1, 17, "1"))
                ' The batch is typed again because a line without one is refused on save.
                ProgramDomain.Ui(Sub() TypeEdit(f.GridDetail, 1, 5, "B24"))
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ' 5 is the earlier 4 plus this receipt's 1.
                Assert.Equal(5.0, StockOf("24PRD1"))
                Assert.Equal("C", CStr(Db.Scalar("SELECT Status FROM TrnPurchaseOrderMain WHERE OrderNo='24PO1'")))
                ProgramDomain.Ui(Sub() f.Close())
                f = CType(OpenFromMenu("FrmPurchaseOrderRecv"), FrmPurchaseOrderRecv)
                ' An order with nothing left to receive is not listed, so OrderRow gives 0.
                Assert.Equal(0, OrderRow(f))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_line_without_a_batch_is_refused()
        ProgramDomain.Pos.Run(AddressOf NoBatch)
    End Sub

    Private Shared Sub NoBatch()
        ProgramDomain.Check(
            Sub()
                ' An empty batch leaves both lines with quantities but no batch number.
                Dim f = FillReceive("")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Contains("Please Enter Batch No First.", ProgramDomain.Messages.Skip(before))
                ' A refused save writes no inward rows and adds no stock.
                Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM M_InwardData WHERE OrderNo='24PO1'")))
                Assert.Equal(0.0, StockOf("24PRD1"))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
