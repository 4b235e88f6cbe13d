' Sales return: a return against a party's bill, from its menu item to its saved rows,
' the stock put back and its print; a returned quantity above the billed one is refused.
' Setup rows carry the prefix 23.
Imports POS_VelraTec

''' <summary>
''' Both tests start with CloseLeftovers and SetUpBill, so each one begins from the same party,
''' product, stock and bill, whatever an earlier run left behind.
''' </summary>
Public Class SalesReturnTests

    ''' <summary>A product with stock 10 at the head office (WR), a party, and a bill of 5 to the party (stock 5).</summary>
    Private Shared Sub SetUpBill()
        ' Every setup row is deleted before it is inserted again, including any return rows for
        ' party 23P1, so a rerun finds exactly one bill and no earlier return.
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId='23PRD1'; DELETE FROM Im_CurrentStock WHERE ProdId='23PRD1'; DELETE FROM M_LedgerMaster WHERE PartyCode='23P1'; DELETE FROM TrnBillData WHERE FCode='23P1'; DELETE FROM TrnSalesReturnDetail WHERE ProdId='23PRD1'; DELETE FROM TrnSalesReturnMain WHERE ReturnBy='23P1'")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('23PRD1','Setup23 Soap',60,50,0,'N','N','P','Y')")
        ' The opening stock of 10 at WR uses batch B23 and barcode 23BC1, which are the batch and
        ' barcode the bill row names.
        Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','23OPEN',GETDATE(),'WR','23PRD1','B23','23BC1',10,'I','OP','Y','P')")
        Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,Address1,MobileNo,ActiveStatus) VALUES('23P1','Setup23 Stockist',3,1,'Market Road','9000000023','Y')")
        ' This is the bill of 5 at Rate 50 that the return is made against; FillReturn types its
        ' number, 23INV1, as the invoice.
        Db.Exec("INSERT INTO TrnBillData(FSessId,UserBillNo,BillNo,BillDate,SoldBy,FCode,PartyName,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,BV,RP,Tax,TaxType,IsKit,ProdType,OfferUID) VALUES(1,'23INV1','23INV1',GETDATE(),'WR','23P1','Setup23 Stockist','23PRD1','Setup23 Soap','B23','23BC1',5,60,50,50,0,0,0,'V','N','P',0)")
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor; moving on commits it (CellChange).</summary>
    Private Shared Sub TypeEdit(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        ' Focusing column 0 first makes the next SetFocus a real move into the target cell, even
        ' when that cell already had the focus.
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        ' The first character, sent as a key press, opens the grid's editor as its visible child
        ' control; text must not be empty, because text(0) would throw.
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(text(0)))
        ' The editor gets the whole text at once, and moving back to column 0 below commits it.
        grid.Controls.Cast(Of Control)().First(Function(x) x.Visible).Text = text
        grid.Cell(row, 0).SetFocus()
    End Sub

    Private Shared Sub CloseLeftovers()
        ProgramDomain.Ui(Sub()
                             ' ToList copies the matching forms first, because closing a form
                             ' changes Application.OpenForms while it is being walked.
                             For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmSalesReturn OrElse TypeOf x Is FrmReportViewer).ToList()
                                 f.Close()
                             Next
                         End Sub)
    End Sub

    Private Shared Function StockOf(prodId As String) As Double
        ' Sums every WR row of the product, giving the net of opening stock and later movements;
        ' ISNULL turns the empty case into 0.
        Return CDbl(Db.Scalar("SELECT ISNULL(SUM(Qty),0) FROM Im_CurrentStock WHERE FCode='WR' AND ProdId=@p0", prodId))
    End Function

    ''' <summary>Opens the return, picks the party and its invoice, and enters the returned quantity.</summary>
    Private Shared Function FillReturn(qty As String) As frmSalesReturn
        Dim f = CType(OpenFromMenu("frmSalesReturn"), frmSalesReturn)
        ProgramDomain.Ui(Sub()
                             ' Each value is set and then LostFocus is raised, so the form's leave
                             ' handling runs as it would when the user tabs on; party type, party
                             ' and invoice go in that order.
                             f.CmbPartyType.SelectedValue = "P"
                             Raise(f.CmbPartyType, "OnLostFocus", EventArgs.Empty)
                             f.cmbParty.SelectedValue = "23P1"
                             Raise(f.cmbParty, "OnLostFocus", EventArgs.Empty)
                             f.TxtInvNo.Text = "23INV1"
                             Raise(f.TxtInvNo, "OnLostFocus", EventArgs.Empty)
                             f.CmbReason.SelectedValue = "DAMAGED"
                         End Sub)
        ' Column 7 of the first line takes the returned quantity, typed through the editor so
        ' CellChange runs.
        ProgramDomain.Ui(Sub() TypeEdit(f.DtInward, 1, 7, qty))
        Return f
    End Function

    <Fact>
    Public Sub Sales_return_saves_its_rows_puts_the_stock_back_and_prints()
        ProgramDomain.Pos.Run(AddressOf SalesReturn)
    End Sub

    Private Shared Sub SalesReturn()
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                SetUpBill()
                Dim f = FillReturn("2")
                ' Only messages shown after this count are checked, so messages from earlier tests
                ' cannot satisfy the assertions.
                Dim before = ProgramDomain.Messages.Count
                ' These answers are queued for the save's message boxes and are taken in the order
                ' the boxes appear.
                ProgramDomain.Answers.Enqueue("OK")
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ProgramDomain.Settle(2000)
                Dim said = ProgramDomain.Messages.Skip(before).ToList()
                Dim main = Db.Table("SELECT SReturnNo,RType,OrderNo,Reason FROM TrnSalesReturnMain WHERE ReturnBy='23P1'")
                Assert.Equal(1, main.Rows.Count)
                Dim no = CStr(main.Rows(0)("SReturnNo"))
                Assert.StartsWith("SR/WR/", no)
                Assert.Contains("Sales Return has been generated Successfully & Return No.: " & no, said)
                Assert.Equal("P", CStr(main.Rows(0)("RType")).Trim())
                Assert.Equal("23INV1", CStr(main.Rows(0)("OrderNo")).Trim())
                Assert.Equal("DAMAGED", CStr(main.Rows(0)("Reason")).Trim())
                Dim lines = Db.Table("SELECT ProdId,ReturnQty,Amount FROM TrnSalesReturnDetail WHERE SReturnNo=@p0", no)
                Assert.Equal(1, lines.Rows.Count)
                Assert.Equal("23PRD1", CStr(lines.Rows(0)("ProdId")).Trim())
                ' Returning 2 at the billed Rate of 50 gives Amount 100.
                Assert.Equal(2D, CDec(lines.Rows(0)("ReturnQty")))
                Assert.Equal(100D, CDec(lines.Rows(0)("Amount")))
                ' Stock reads 5 after setup, as the refused return shows, so returning 2 brings it
                ' to 7.
                Assert.Equal(7.0, StockOf("23PRD1"))
                Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().FirstOrDefault())
                Assert.NotNull(viewer)
                ProgramDomain.Ui(Sub()
                                     viewer.Close()
                                     f.Close()
                                 End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_return_quantity_above_the_billed_quantity_is_refused()
        ProgramDomain.Pos.Run(AddressOf ReturnAboveBill)
    End Sub

    Private Shared Sub ReturnAboveBill()
        ProgramDomain.Check(
            Sub()
                CloseLeftovers()
                SetUpBill()
                ' A quantity of 9 is above the 5 billed, so the save must stop at the quantity
                ' check; no answers are queued because no success or print box is expected.
                Dim f = FillReturn("9")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Contains("Return Qty Can Not Be More Than Bill Qty!!!", ProgramDomain.Messages.Skip(before))
                Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnSalesReturnMain WHERE ReturnBy='23P1'")))
                ' Stock stays at 5 because the refused return writes no rows and puts nothing
                ' back.
                Assert.Equal(5.0, StockOf("23PRD1"))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
