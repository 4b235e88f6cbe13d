' Issue 15: a challan line on a product with a flexible offer opens FrmOffer from the challan's own
' offer branch; the free product picked there comes back into the challan's grid. Setup rows carry
' the prefix 26.
Imports POS_VelraTec

Public Class OfferTests

    ''' <summary>A product with stock, a free product, a flexible offer of 2 free for every 2 bought, and a stockist.</summary>
    Private Shared Sub SetUp()
        Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('26PRD1','26FRE1'); DELETE FROM M_BarcodeMaster WHERE ProdId='26PRD1'; DELETE FROM Im_CurrentStock WHERE ProdId='26PRD1'; DELETE FROM M_LedgerMaster WHERE PartyCode='26P1'; DELETE FROM M_NewOfferMaster WHERE UId=2601; DELETE FROM ChildProductRegistration WHERE UId=2601")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26PRD1','Issue26 Shampoo',80,70,0,'N','N','P','Y')")
        Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,BV,IsCardIssue,IsDiscount,ProductType,ActiveStatus) VALUES('26FRE1','Issue26 Comb',15,10,0,'N','N','P','Y')")
        Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,ActiveStatus) VALUES('26PRD1','B26','26BC1',80,70,'Y')")
        Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','26OPEN',GETDATE(),'WR','26PRD1','B26','26BC1',10,'I','OP','Y','P')")
        Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,GroupId,StateCode,Address1,MobileNo,ActiveStatus) VALUES('26P1','Issue26 Stockist',3,1,'Market Road','9000000026','Y')")
        Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(2601,2,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'26PRD1','B26',2,'S',1)")
        Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ActiveStatus,IsFlexible,IsSallable,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubProdQty,TotalSubQty,Scheme) VALUES(2601,2,'Y','Y','Y','26PRD1','B26',2,'S',1,'26FRE1','F26',1,2,'Free Comb')")
    End Sub

    Private Shared Sub Raise(ctrl As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctrl, New Object() {e})
    End Sub

    ''' <summary>Types text into a grid cell and presses Enter there.</summary>
    Private Shared Sub TypeCell(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
        grid.Cell(row, col).Text = text
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor; moving on commits it (CellChange).</summary>
    Private Shared Sub TypeEdit(grid As FlexCell.Grid, row As Integer, col As Integer, text As String)
        grid.Cell(row, 0).SetFocus()
        grid.Cell(row, col).SetFocus()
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
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 1, "26BC1"))
                    ProgramDomain.Ui(Sub() TypeCell(f.GridData, 1, 7, "4"))
                    Dim offer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmOffer)().FirstOrDefault())
                    Assert.NotNull(offer)
                    Assert.Equal("26FRE1", ProgramDomain.Ui(Function() offer.GridDataDT.Cell(2, 2).Text))
                    Assert.StartsWith("Free Qty Allowed: 4", ProgramDomain.Ui(Function() offer.LblFreeQty.Text))
                    ProgramDomain.Ui(Sub() TypeEdit(offer.GridDataDT, 2, 1, "3"))
                    ProgramDomain.Ui(Sub() offer.BtnSave.PerformClick())
                    Assert.False(ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmOffer)().Any()))
                    Dim free = ProgramDomain.Ui(Function() Enumerable.Range(1, f.GridData.Rows - 1).
                                                    Where(Function(r) f.GridData.Cell(r, 2).Text = "26FRE1").
                                                    Select(Function(r) New String() {f.GridData.Cell(r, 7).Text, f.GridData.Cell(r, 13).Text}).ToList())
                    Assert.Equal(1, free.Count)
                    Assert.Equal(3.0, Val(free(0)(0)))
                    Assert.Equal("2601", free(0)(1))
                Finally
                    ProgramDomain.Ui(Sub()
                                         For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(o) TypeOf o Is FrmOffer OrElse o Is f).ToList()
                                             x.Close()
                                         Next
                                     End Sub)
                End Try
            End Sub)
    End Sub

End Class
