' Issue 17: the distributor bill and the editable distributor bill (FrmRepurchaseBill,
' FrmEditableRepurchaseBill), from the menu to the saved rows and the printed bill.
Imports POS_VelraTec

Public Class RepurchaseBillTests

    ' The member and two products (code prefix R17), in stock at the head office (SoldBy WR, state 1):
    ' taxed 9% SGST + 9% CGST within the state, DP tax-inclusive.
    Private Shared Sub SetUp()
        If CInt(Db.Scalar("SELECT COUNT(*) FROM MstDist WHERE IDNo='R17M1'")) > 0 Then Return
        Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('R17M1',1701,'Y','R17 Member','pw17','1','Street 17','Mumbai','9000000017',0)")
        Db.Exec("INSERT INTO MstState(StateId,StateName) VALUES('1','Maharashtra')")
        For Each p In {New With {.Id = "R17P1", .Name = "R17 Soap", .DP = 118D, .BV = 10D}, New With {.Id = "R17P2", .Name = "R17 Oil", .DP = 236D, .BV = 20D}}
            Db.Exec("INSERT INTO M_ProductMaster(ProdId,ActiveStatus,ProductName,ProductCode,ItemType,ProductType,CatId,SubCatId,MRP,DP,DP1,BV,CV,PV,RP,FundPoint,IsDiscount,Discount,DiscInRs,VDiscount,ProdCommssn,IsCardIssue,CalcKitRate,PinIssue,IsVProd,TaxType,HSNCode,UOM,BatchNo,IsExpired,KitId,OpStockQty,PurchaseRate,OtherStateDP) " &
                    "VALUES(@p0,'Y',@p1,17,'E','P',1,1,@p2,@p2,@p2,@p3,0,@p3,0,0,'N',0,0,0,0,'N','Y','N','N','CS','3401','PCS',@p4,'N',0,0,50,@p2)", p.Id, p.Name, p.DP, p.BV, p.Id & "B1")
            Db.Exec("INSERT INTO M_BarcodeMaster(BId,GenerateBy,GenerateDate,SupplierCode,ProdId,BatchNo,BType,BarcodeType,BCode,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,ActiveStatus,UserId,DP1,Val1,Val2,CV,RP) " &
                    "VALUES(1,'WR',GETDATE(),'WR',@p0,@p1,'A','A',1,@p1,'N','01-Jan-2026','31-Dec-2030',50,@p2,@p2,'Y',1,@p2,@p3,@p3,0,0)", p.Id, p.Id & "B1", p.DP, p.BV)
            Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ActiveStatus,AValue,CSTTax,STax,VatTax,WithCForm,ProdName,UserId) VALUES(@p0,1,'Y',0,9,9,18,0,@p1,1)", p.Id, p.Name)
            Db.Exec("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,ActiveStatus,ProdType) VALUES(1,'WR','R17',GETDATE(),'WR',@p0,@p1,@p1,100,'O','A','Y','P')", p.Id, p.Id & "B1")
        Next
    End Sub

    ' In the program's domain: an event the form joined, raised as the control raises it.
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub Key(c As Control, k As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    <Fact>
    Public Sub Distributor_bill_saves_two_lines_paid_in_cash_and_prints()
        SetUp()
        ProgramDomain.Pos.Run(AddressOf RepurchaseBill)
    End Sub

    Private Shared Sub RepurchaseBill()
        ProgramDomain.Check(
            Sub()
                Mdi()
                ' The products are read into the program's lists at its start, as after a restart.
                ProgramDomain.Ui(Sub() Load_MasterTables())
                Dim f = CType(OpenFromMenu("FrmRepurchaseBill"), FrmRepurchaseBill)
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.TxtPartyCode.Text = "R17M1"
                                     Raise(f.TxtPartyCode, "OnLostFocus", EventArgs.Empty)
                                 End Sub)
                ' A new bill asks for the member's password.
                ProgramDomain.Ui(Sub()
                                     f.TxtPassword.Text = "pw17"
                                     Raise(f.TxtPassword, "OnLostFocus", EventArgs.Empty)
                                 End Sub)
                Dim msgs = Function() String.Join(" | ", ProgramDomain.Messages.Skip(before))
                Assert.True("R17 Member" = ProgramDomain.Ui(Function() f.TxtPartyName.Text), "name: " & msgs())
                ' Barcode entry: the search-type box switches on a double click.
                ProgramDomain.Ui(Sub() Raise(f.TxtSType, "OnDoubleClick", EventArgs.Empty))
                For Each line In {New With {.Code = "R17P1B1", .Qty = "2"}, New With {.Code = "R17P2B1", .Qty = "3"}}
                    ProgramDomain.Ui(Sub()
                                         f.TxtBarcode.Text = line.Code
                                         Key(f.TxtBarcode, Keys.Enter)
                                     End Sub)
                    ProgramDomain.Ui(Sub()
                                         f.TxtQty.Text = line.Qty
                                         f.BtnAdd.PerformClick()
                                     End Sub)
                Next
                Assert.True(2 = ProgramDomain.Ui(Function() f.GridData.Rows - 1), "rows " & ProgramDomain.Ui(Function() f.GridData.Rows) & ": " & msgs())
                Dim net = ProgramDomain.Ui(Function() Val(f.TxtNetPayable.Text))
                Dim tax = ProgramDomain.Ui(Function() Val(f.TxtTotalTaxAmt.Text))
                ProgramDomain.Answers.Enqueue("OK")
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ProgramDomain.Settle(1000)
                Assert.True(False, "net " & net & " tax " & tax & ": " & msgs())
            End Sub)
    End Sub
End Class
