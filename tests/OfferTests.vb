' A challan line on a product with a flexible offer opens FrmOffer from the challan's own
' offer branch; the free product picked there comes back into the challan's grid. An offer
' loaded into FrmModifyOffer, its parent and free products changed and saved. The offer is
' picked through the main window's F3 search; the discount bill's pick comes back as a free line.
' A free product deleted from Modify Offer's grid (Ctrl + Del) leaves the offer.
' Enter in the picker's Free Qty moves down the column; a parent row copied into Modify Offer's
' entry line keeps the offer's free quantity.
' Setup rows carry the prefix 26.
Imports POS_VelraTec

''' <summary>
''' Each test writes its own setup rows, opens a form through the menu or a PartyBillTests helper,
''' and closes it in a Finally, so a failing assertion still leaves no form behind.
''' </summary>
Public Class OfferTests

    ''' <summary>A product with stock, two free products, a flexible offer of 2 free for every 2 bought, and a stockist.</summary>
    Private Shared Sub SetUp()
        ' Every row SetUp inserts is deleted first, so a rerun on the same database starts from
        ' the same rows instead of failing on duplicate keys.
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('26PRD1','26FRE1','26FRE2'); DELETE FROM M_BarcodeMaster WHERE ProdId='26PRD1'; DELETE FROM Im_CurrentStock WHERE ProdId='26PRD1'; DELETE FROM M_LedgerMaster WHERE PartyCode='26P1'; DELETE FROM M_NewOfferMaster WHERE UId=2601; DELETE FROM ChildProductRegistration WHERE UId=2601")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26PRD1','Setup26 Shampoo',80,70,0,'N','N','P','Y')")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26FRE1','Setup26 Comb',15,10,0,'N','N','P','Y')")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26FRE2','Setup26 Towel',25,20,0,'N','N','P','Y')")
        ' Barcode 26BC1 is what the challan test types, and its batch B26 matches the offer's
        ' ParentBatchNo.
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,ActiveStatus) VALUES('26PRD1','B26','26BC1',80,70,'Y')")
        ' Ten in stock for 26PRD1 under batch B26, more than the four the challan test buys.
        Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','26OPEN',GETDATE(),'WR','26PRD1','B26','26BC1',10,'I','OP','Y','P')")
        ' Group 3 and party 26P1 are the values the challan tests select.
        Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,Address1,MobileNo,ActiveStatus) VALUES('26P1','Setup26 Stockist',3,1,'Market Road','9000000026','Y')")
        ' Valid from yesterday until thirty days ahead, so the offer is current whenever the test
        ' runs. The parent is 26PRD1 of batch B26, with ParentProdQty 2.
        Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(2601,2,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'26PRD1','B26',2,'S',1)")
        ' Two flexible child rows, Comb and Towel, each with TotalSubQty 2. With 4 bought, the
        ' challan test expects "Free Qty Allowed: 4".
        Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ActiveStatus,IsFlexible,IsSallable,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubProdQty,TotalSubQty,Scheme) VALUES(2601,2,'Y','Y','Y','26PRD1','B26',2,'S',1,'26FRE1','F26',1,2,'Free Comb'),(2601,2,'Y','Y','Y','26PRD1','B26',2,'S',1,'26FRE2','T26',1,2,'Free Towel')")
    End Sub

    ''' <summary>Offer 2602 to modify: 26PRD1 bought 2 gives one 26FRE1 or one 26FRE2 of a flexible total of 2;
    ''' a flexible 26PRD2 with a batch; the offer types the form's combos list.</summary>
    Private Shared Sub SetUpModify()
        ' SetUp runs first; 26FRE2 is then deleted and inserted again, so only one row of it
        ' remains.
        SetUp()
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('26PRD2','26FRE2'); DELETE FROM M_BarcodeMaster WHERE ProdId='26PRD2'; DELETE FROM M_OfferType WHERE OfferType LIKE '26%'; DELETE FROM M_NewOfferMaster WHERE UId=2602; DELETE FROM ChildProductRegistration WHERE UId=2602")
        ' 26PRD2 is flexible and gets barcode 26BC2 with batch S26, the batch the modify test
        ' expects to be stored for it.
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,IsFlexible,ProductType,ActiveStatus) VALUES('26PRD2','Setup26 Soap',40,35,1,'N','N','Y','P','Y')")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26FRE2','Setup26 Towel',25,20,0,'N','N','P','Y')")
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,ActiveStatus) VALUES('26PRD2','S26','26BC2',40,35,'Y')")
        ' Three offer types, all named starting with "26", so the LIKE '26%' delete above clears
        ' them on a rerun.
        Db.Exec("INSERT INTO M_OfferType(ActiveStatus,IsFor,OfferId,OfferType,Prefix) VALUES('Y','D',2,'26 Flexible','F'),('Y','M',3,'26 No Stock','N'),('Y','O',4,'26 All','A')")
        ' Offer 2602 carries ProductOfferId 1, which the modified rows must keep.
        Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ProductOfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(2602,2,1,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'26PRD1','B26',2,'S',1)")
        Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ProductOfferId,ActiveStatus,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubBarcode,SubProdQty,TotalQty,TotalSubQty,Company,DP,BvApplied,TaxApplied,IsCardIssue,IsFlexible,IsSallable,IsDiscount,DiscPer,ProdType,Scheme) " &
                "VALUES(2602,2,1,'Y','26PRD1','B26',2,'S',1,'26FRE1','F26','26BCF',1,1,2,'F',10,'N','Y','N','Y','Y','N',0,'P','Free Comb'),(2602,2,1,'Y','26PRD1','B26',2,'S',1,'26FRE2','T26','26BCT',1,1,2,'F',20,'N','Y','N','Y','Y','N',0,'P','Free Towel')")
    End Sub

    Private Shared Function Rows(sql As String) As String()
        ' Each row's values are joined by "|" in column order through their own ToString, so a
        ' decimal 2 reads "2.00" and a NULL reads as empty.
        Return Db.Table(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Types text into a grid cell and presses Enter there.</summary>
    Private Shared Sub TypeCell(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        ' Focus passes through column 0 of the row before the target cell, so it always reaches
        ' the target from another cell. The text is then set on the cell and Enter is raised on
        ' the grid.
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        grid.Cell(row, col).Text = text
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor; moving on commits it (CellChange).</summary>
    Private Shared Sub TypeEdit(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        ' The first character pressed opens the grid's editor. The full text then goes into the
        ' first visible child control, and moving focus back to column 0 leaves the cell. An empty
        ' text makes text(0) throw.
        Raise(grid, "OnKeyPress", New KeyPressEventArgs(text(0)))
        grid.Controls.Cast(Of Control)().First(Function(x) x.Visible).Text = text
        grid.Cell(row, 0).SetFocus()
    End Sub

    <Fact>
    Public Sub A_challan_s_flexible_offer_opens_FrmOffer_and_its_pick_comes_back_as_a_free_line()
        ProgramDomain.Pos.Run(AddressOf PickFreeProduct)
    End Sub

    Private Shared Sub PickFreeProduct()
        ProgramDomain.Check(
            Sub()
                SetUp()
                ' Challan-for "P", group 3 and party 26P1 are each set and then have their
                ' LostFocus raised, so the form's handlers run as if the user left each combo in
                ' turn.
                Dim f = CType(OpenFromMenu("FrmChallan"), FrmChallan)
                Try
                    ProgramDomain.Ui(Sub()
                                         f.CmbChallanFor.SelectedValue = "P"
                                         Raise(f.CmbChallanFor, "OnLostFocus", EventArgs.Empty)
                                         f.CmbGroup.SelectedValue = 3
                                         Raise(f.CmbGroup, "OnLostFocus", EventArgs.Empty)
                                         f.cmbParty.SelectedValue = "26P1"
                                         Raise(f.cmbParty, "OnLostFocus", EventArgs.Empty)
                                     End Sub)
                    ' The barcode goes in column 1 of row 1, then quantity 4 in column 7; after
                    ' that quantity's Enter, a FrmOffer is expected to be open.
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 1, "26BC1"))
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 7, "4"))
                    Dim offer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmOffer)().FirstOrDefault())
                    Assert.NotNull(offer)
                    ' Row 2, column 2 holds the first free product, the Comb.
                    Assert.Equal("26FRE1", ProgramDomain.Ui(Function() offer.GridDataDT.Cell(2, 2).Text))
                    Assert.StartsWith("Free Qty Allowed: 4", ProgramDomain.Ui(Function() offer.LblFreeQty.Text))
                    ' A click on the Comb's Free Qty, then 3, Enter (down to the Towel's Free Qty), 1, Enter.
                    Dim at = ProgramDomain.Ui(Function() offer.GridDataDT.PointToScreen(New Drawing.Point(offer.GridDataDT.Column(0).Width + 5, offer.GridDataDT.Row(0).Height + offer.GridDataDT.Row(1).Height + 5)))
                    ' Each step goes through the X server and is followed by Settle, so the grid
                    ' handles one input before the next arrives.
                    For Each k In {"mousemove " & at.X & " " & at.Y & " click 1", "type 3", "key Return", "type 1", "key Return"}
                        Xdotool(k)
                        ProgramDomain.Settle()
                    Next
                    ' Comb 3 and Towel 1 together make the 4 allowed.
                    Assert.Equal({"3", "1"}, ProgramDomain.Ui(Function() {offer.GridDataDT.Cell(2, 1).Text, offer.GridDataDT.Cell(3, 1).Text}))
                    ProgramDomain.Ui(Sub() offer.BtnSave.PerformClick())
                    ' Save must close the picker.
                    Assert.False(ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmOffer)().Any()))
                    ' Free lines in the challan are found by the product code in column 2. Val
                    ' reads column 7, so "3.00" compares as 3, and column 13 must hold the offer's
                    ' UId 2601.
                    Dim free = ProgramDomain.Ui(Function() Enumerable.Range(1, f.GridData.Rows - 1).
                                                    Where(Function(r) f.GridData.Cell(r, 2).Text Like "26FRE*").
                                                    Select(Function(r) f.GridData.Cell(r, 2).Text & "|" & Val(f.GridData.Cell(r, 7).Text) & "|" & f.GridData.Cell(r, 13).Text).ToArray())
                    Assert.Equal({"26FRE1|3|2601", "26FRE2|1|2601"}, free)
                Finally
                    ProgramDomain.Ui(Sub()
                                         ' ToList comes first because closing forms changes
                                         ' OpenForms while it is being enumerated. Any picker and
                                         ' the challan are closed even when an assertion failed.
                                         For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(o) TypeOf o Is FrmOffer OrElse o Is f).ToList()
                                             x.Close()
                                         Next
                                     End Sub)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub A_challan_s_fixed_offer_adds_its_free_product_looked_up_by_batch()
        ProgramDomain.Pos.Run(AddressOf FixedOfferByBatch)
    End Sub

    ''' <summary>Offer 2604: 26PRD3 bought 2 gives one 26FRE3 of batch F263, whose price lookup goes by its batch (ProductOfferId 2).</summary>
    Private Shared Sub FixedOfferByBatch()
        ProgramDomain.Check(
            Sub()
                SetUp()
                ' Deletes come before inserts, as in SetUp, so reruns start clean.
                Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('26PRD3','26FRE3'); DELETE FROM M_BarcodeMaster WHERE ProdId IN ('26PRD3','26FRE3'); DELETE FROM Im_CurrentStock WHERE ProdId='26PRD3'; DELETE FROM M_NewOfferMaster WHERE UId=2604; DELETE FROM ChildProductRegistration WHERE UId=2604")
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26PRD3','Setup26 Oil',90,80,0,'N','N','P','Y'),('26FRE3','Setup26 Brush',12,10,0,'N','N','P','Y')")
                Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,ActiveStatus) VALUES('26PRD3','B263','26BC3',90,80,'Y'),('26FRE3','F263','26BCB',12,10,'Y')")
                Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','26OPEN',GETDATE(),'WR','26PRD3','B263','26BC3',10,'I','OP','Y','P')")
                Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(2604,2,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'26PRD3','B263',2,'S',1)")
                ' IsFlexible 'N' and ProductOfferId 2, with TotalSubQty 1 for ParentProdQty 2.
                Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ProductOfferId,ActiveStatus,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubBarcode,SubProdQty,TotalQty,TotalSubQty,Company,DP,BvApplied,TaxApplied,IsCardIssue,IsFlexible,IsSallable,IsDiscount,DiscPer,ProdType,Scheme) " &
                        "VALUES(2604,2,2,'Y','26PRD3','B263',2,'S',1,'26FRE3','F263','26BCB',1,1,1,'F',0,'N','N','N','N','Y','N',0,'P','Free Brush')")
                Dim f = CType(OpenFromMenu("FrmChallan"), FrmChallan)
                Try
                    ProgramDomain.Ui(Sub()
                                         f.CmbChallanFor.SelectedValue = "P"
                                         Raise(f.CmbChallanFor, "OnLostFocus", EventArgs.Empty)
                                         f.CmbGroup.SelectedValue = 3
                                         Raise(f.CmbGroup, "OnLostFocus", EventArgs.Empty)
                                         f.cmbParty.SelectedValue = "26P1"
                                         Raise(f.cmbParty, "OnLostFocus", EventArgs.Empty)
                                     End Sub)
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 1, "26BC3"))
                    ' Buys exactly the offer's ParentProdQty of 2 of 26PRD3.
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 7, "2"))
                    ' Exactly one 26FRE3 line, with "C" in column 12 and UId 2604 in column 13.
                    Assert.Equal({"26FRE3|C|2604"}, ProgramDomain.Ui(Function() Enumerable.Range(1, f.GridData.Rows - 1).
                                     Where(Function(r) f.GridData.Cell(r, 2).Text = "26FRE3").
                                     Select(Function(r) String.Join("|", {2, 12, 13}.Select(Function(c) f.GridData.Cell(r, c).Text))).ToArray()))
                Finally
                    ProgramDomain.Ui(Sub() f.Close())
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub A_discount_bill_s_flexible_offer_pick_comes_back_as_a_free_line_and_is_saved()
        ProgramDomain.Pos.Run(AddressOf DiscountBillPick)
    End Sub

    ''' <summary>Tea 19 (19P1, batch 19B1) of the party bill's setup bought 2 gives a flexible 2 of Rice 19
    ''' (19P2, batch 19B2): offer 2603; member 26M1 with vouchers, worth 50 a bill, for the discount bill.</summary>
    Private Shared Sub DiscountBillPick()
        ProgramDomain.Check(
            Sub()
                ' The party bill's setup rows supply Tea 19 and Rice 19 with their products and
                ' batches.
                PartyBillTests.Masters()
                ' Member 26M1, FormNo 2601, holds vouchers of 500 through the coupon row.
                Db.Exec("DELETE FROM MstDist WHERE IDNo='26M1'; DELETE FROM M_CouponSalesDetail WHERE FormNo=2601")
                Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('26M1',2601,'Y','Member 26','x','1','Lane 26','Mumbai','9826000002',0)")
                Db.Exec("INSERT INTO M_CouponSalesDetail(FSessId,SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessId,EntryType,EType) VALUES(1,1,2601,500,'26V','2026-01-01','WR','M','Vouchers 26','V',1,1,'C','C')")
                Db.Exec("DELETE FROM M_NewOfferMaster WHERE UId=2603; DELETE FROM ChildProductRegistration WHERE UId=2603")
                ' Offer 2603: buying 2 of 19P1 from batch 19B1 allows a flexible total of 2 of
                ' 19P2.
                Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(2603,2,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'19P1','19B1',2,'S',1)")
                Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ActiveStatus,IsFlexible,IsSallable,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubProdQty,TotalSubQty,Scheme) VALUES(2603,2,'Y','Y','Y','19P1','19B1',2,'S',1,'19P2','19B2',1,2,'Free Rice')")
                Dim bill = PartyBillTests.OpenDiscountBill("26M1")
                Try
                    PartyBillTests.AddLine(bill, "19B1", 2)
                    Dim offer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmOffer)().FirstOrDefault())
                    Assert.NotNull(offer)
                    ' Rice's line is row 2 of the picker, and 2 takes the full total.
                    ProgramDomain.Ui(Sub() TypeEdit(offer.GridDataDT, 2, 1, "2"))
                    ProgramDomain.Ui(Sub() offer.BtnSave.PerformClick())
                    ' Columns 1, 2, 6, 13 and 32 of the free line: code, name, batch, quantity and
                    ' the offer's UId.
                    Assert.Equal({"19P2|Rice 19|19B2|2|2603"}, ProgramDomain.Ui(Function() Enumerable.Range(1, bill.GridData.Rows - 1).
                                     Where(Function(r) bill.GridData.Cell(r, 1).Text = "19P2").
                                     Select(Function(r) String.Join("|", {1, 2, 6, 13, 32}.Select(Function(c) bill.GridData.Cell(r, c).Text))).ToArray()))
                    ProgramDomain.Ui(Sub() bill.ChkBxVoucher.Checked = True)
                    ' The received amount is set to the net payable.
                    ProgramDomain.Ui(Sub() bill.TxtRecvAmt.Text = bill.TxtNetPayable.Text)
                    Dim before = ProgramDomain.Messages.Count
                    ' Answers are queued in order: OK for "Bill Generated Successfully." and No
                    ' for the print question.
                    ProgramDomain.Answers.Enqueue("OK")
                    ProgramDomain.Answers.Enqueue("No")
                    ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
                    ProgramDomain.Settle(1000)
                    ' Exactly these two messages, in this order.
                    Assert.Equal({"Bill Generated Successfully.", "Do you want to Print Bill?"}, ProgramDomain.Messages.Skip(before).ToArray())
                    ' The latest bill for 26M1 by SBillNo holds the bought line and the free line,
                    ' each with quantity 2.00 and OfferUID 2603.
                    Assert.Equal({"19P1|2.00|2603", "19P2|2.00|2603"}, Rows("SELECT ProductId,Qty,OfferUID FROM TrnBillData WHERE BillNo=(SELECT TOP 1 BillNo FROM TrnBillData WHERE FCode='26M1' ORDER BY SBillNo DESC) ORDER BY ProductId"))
                Finally
                    ' Closed in Finally, so a failed check leaves no bill open.
                    PartyBillTests.CloseDiscountBill(bill)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub An_offer_picked_by_F3_in_Modify_Offer_takes_a_new_parent_and_a_new_free_quantity_and_loses_a_deleted_free_product()
        ProgramDomain.Pos.Run(AddressOf ModifyOffer)
    End Sub

    Private Shared Sub ModifyOffer()
        ProgramDomain.Check(
            Sub()
                SetUpModify()
                Dim f = CType(PartyBillTests.OpenFresh("FrmModifyOffer"), FrmModifyOffer)
                Try
                    ' The offer is picked by F3 on UId, which must match exactly one row.
                    MasterTests.SearchAndLoad("UId", "2602")
                    Assert.Equal("26PRD1", ProgramDomain.Ui(Function() f.GrdParentProd.Cell(1, 1).Text))
                    ' A function rather than an array, so each call reads dtInward as it stands at
                    ' that moment, from row 1 on.
                    Dim free = Function() Enumerable.Range(1, f.dtInward.Rows - 1).Select(Function(r) f.dtInward.Cell(r, 1).Text).ToArray()
                    ' Sorted, because the load's order is not asserted.
                    Assert.Equal({"26FRE1", "26FRE2"}, ProgramDomain.Ui(Function() free().OrderBy(Function(x) x).ToArray()))
                    ' Ctrl + Del on 26FRE2's row, answering Yes, from the X server.
                    ProgramDomain.Answers.Enqueue("Yes")
                    ProgramDomain.Ui(Sub()
                                         Usable(f.dtInward).Focus()
                                         ' Grid rows start at 1, so the array index plus 1 is
                                         ' 26FRE2's grid row.
                                         f.dtInward.Cell(Array.IndexOf(free(), "26FRE2") + 1, 1).SetFocus()
                                     End Sub)
                    Xdotool("key ctrl+Delete")
                    ProgramDomain.Settle()
                    ' Only 26FRE1 is left.
                    Assert.Equal({"26FRE1"}, ProgramDomain.Ui(free))
                    ProgramDomain.Ui(Sub()
                                         f.txtProdId.Focus()
                                         f.txtProdId.Text = "26PRD2"
                                         ' Enter in the product code box holding 26PRD2.
                                         Raise(f.txtProdId, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                     End Sub)
                    ProgramDomain.Ui(Sub()
                                         f.txtQty.Text = "3"
                                         ' Quantity 3 of the new parent and a total free quantity
                                         ' of 2.
                                         f.TxtTotalFreeQty.Text = "2"
                                         f.BtnAdd.PerformClick()
                                     End Sub)
                    ' Row 1 is now 26FRE1, and the 2 set in column 10 is expected back as its
                    ' SubProdQty.
                    ProgramDomain.Ui(Sub() TypeEdit(f.dtInward, 1, 10, "2"))
                    ' Enter on 26PRD1's row copies it into the entry line (it keeps the offer's free quantity).
                    ProgramDomain.Ui(Sub()
                                         ' Focus goes to 26PRD1's first cell in the parent grid
                                         ' before Return is sent from the X server.
                                         Usable(f.GrdParentProd).Focus()
                                         f.GrdParentProd.Cell(1, 1).SetFocus()
                                     End Sub)
                    Xdotool("key Return")
                    ProgramDomain.Settle()
                    ' The entry line now shows 26PRD1.
                    Assert.Equal("26PRD1", ProgramDomain.Ui(Function() f.txtProdId.Text))
                    Dim before = ProgramDomain.Messages.Count
                    ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                    ' Exactly one message after Save.
                    Assert.Equal("Offer Modified Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                    ' Both parents keep UId 2602, ProductOfferId 1, OfferId 2 and the offer's
                    ' other settings, and 26PRD2 takes batch S26 from its barcode row.
                    Assert.Equal({"26PRD1|B26|2|1|2|S|1|N|A|Y", "26PRD2|S26|3|1|2|S|1|N|A|Y"},
                                 Rows("SELECT ParentProdId,ParentBatchNo,ParentProdQty,ProductOfferId,OfferId,ParentType,MaxParent,MngStock,OfferFor,ActiveStatus FROM M_NewOfferMaster WHERE UId=2602 ORDER BY ParentProdId"))
                    ' The scheme text lists each parent with its quantity and the free product
                    ' with its quantity.
                    Dim scheme = "*Your Offer is 26PRD1-2,26PRD2-3 Pe 26FRE1-2 Free*"
                    ' One child row per parent, each for 26FRE1 with quantity 2; no 26FRE2 row
                    ' remains.
                    Assert.Equal({"26PRD1|B26|2|26FRE1|F26|26BCF|2|2|F|Y|Y|P|" & scheme, "26PRD2|S26|3|26FRE1|F26|26BCF|2|2|F|Y|Y|P|" & scheme},
                                 Rows("SELECT ParentProdId,ParentBatchNo,ParentProdQty,SubProdId,SubBatchNo,SubBarcode,SubProdQty,TotalSubQty,Company,IsFlexible,ActiveStatus,ProdType,Scheme FROM ChildProductRegistration WHERE UId=2602 ORDER BY ParentProdId"))
                Finally
                    ProgramDomain.Ui(Sub() f.Close())
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Modify_Offer_refuses_to_add_a_parent_product_without_a_code()
        ProgramDomain.Pos.Run(AddressOf AddBlankParent)
    End Sub

    Private Shared Sub AddBlankParent()
        ProgramDomain.Check(
            Sub()
                SetUpModify()
                Dim f = CType(PartyBillTests.OpenFresh("FrmModifyOffer"), FrmModifyOffer)
                Try
                    MasterTests.SearchAndLoad("UId", "2602")
                    Dim before = ProgramDomain.Messages.Count
                    ProgramDomain.Ui(Sub()
                                         ' A quantity is given but no product code.
                                         f.txtQty.Text = "3"
                                         f.BtnAdd.PerformClick()
                                     End Sub)
                    Assert.Equal("Please Enter Product Code!!!", String.Join("|", ProgramDomain.Messages.Skip(before)))
                    ' After the refusal, the parent grid still holds only 26PRD1 and the quantity
                    ' 3 stays in its box.
                    Assert.Equal({"26PRD1", "3"}, ProgramDomain.Ui(Function() {String.Join(",", Enumerable.Range(1, f.GrdParentProd.Rows - 1).Select(Function(r) f.GrdParentProd.Cell(r, 1).Text)), f.txtQty.Text}))
                Finally
                    ProgramDomain.Ui(Sub() f.Close())
                End Try
            End Sub)
    End Sub

End Class
