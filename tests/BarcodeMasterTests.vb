' The barcode master: products of a CSV upload saved through USP_SaveMultiProduct; a
' product saved by the product master found by its search in the same session; a product's
' barcodes found by the MDI's search, saved unchanged, changed (a remark with a ";"), a batch added
' and saved.
Imports POS_VelraTec

''' <summary>
''' Each test's rows carry codes of their own (H27, H32, H33), and every query below filters on
''' those codes, so the rows of one test are not read by another.
''' </summary>
Public Class BarcodeMasterTests

    <Fact>
    Public Sub Uploaded_products_are_saved_with_their_opening_batch()
        ProgramDomain.Pos.Run(AddressOf UploadProducts)
    End Sub

    ''' <summary>
    ''' Uploads two products through the barcode master's upload mode, then checks the saved product
    ''' and batch rows and that the master search finds the uploaded product.
    ''' </summary>
    Private Shared Sub UploadProducts()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                ProgramDomain.Ui(Sub() main.BarcodeRegistrationToolStripMenuItem.PerformClick())
                Dim f = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmBarcodeMaster)().First())
                ' Counted before the save so that Messages.Skip(before) sees only what the save
                ' and the steps after it report.
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.ChkUploadProduct.Checked = True
                                     ' Rows is set to 2 and then to 3 before each product is
                                     ' written, so the products fill rows 1 and 2 and row 0 is
                                     ' never written; the loop fills columns 1 to 16 from vals(c -
                                     ' 1).
                                     f.GridData.Rows = 2
                                     ' By the assertions below, the 3rd value becomes the
                                     ' product's MRP (120), the 4th becomes the batch's PRate (80)
                                     ' and the 10th becomes its BatchNo (H27B1).
                                     Dim vals() As String = {"H27P1", "H27 Upload Soap", "120", "80", "100", "5", "6", "7", "H27Co", "H27B1", "31-Dec-2027", "01-Jan-2026", "1", "", "R1", "1"}
                                     For c = 1 To vals.Length
                                         f.GridData.Cell(1, c).Text = vals(c - 1)
                                     Next
                                     ' A second product with its BV, CV and PV cells left blank.
                                     f.GridData.Rows = 3
                                     vals = {"H27P2", "H27 Blank Soap", "90", "60", "75", "", "", "", "H27Co", "H27B2", "31-Dec-2027", "01-Jan-2026", "1", "", "R1", "1"}
                                     For c = 1 To vals.Length
                                         f.GridData.Cell(2, c).Text = vals(c - 1)
                                     Next
                                     f.BtnSave.PerformClick()
                                 End Sub)
                ' Checked with a predicate, so other messages may come before or after the
                ' upload's confirmation.
                Assert.Contains(ProgramDomain.Messages.Skip(before), Function(m) m.Contains("All Product(s) Uploaded"))
                Dim p = Db.Table("SELECT ProductName, MRP, DP FROM M_ProductMaster WHERE ProdId=@p0", "H27P1")
                Assert.Equal(1, p.Rows.Count)
                Assert.Equal("H27 Upload Soap", CStr(p.Rows(0)("ProductName")).Trim())
                Assert.Equal(120D, CDec(p.Rows(0)("MRP")))
                ' The second product is saved with MRP 90 even though its BV, CV and PV cells were
                ' empty.
                Assert.Equal(90D, CDec(Db.Scalar("SELECT MRP FROM M_ProductMaster WHERE ProdId=@p0", "H27P2")))
                Dim b = Db.Table("SELECT BatchNo, PRate, MRP FROM M_BarcodeMaster WHERE ProdId=@p0", "H27P1")
                Assert.Equal(1, b.Rows.Count)
                Assert.Equal("H27B1", CStr(b.Rows(0)("BatchNo")).Trim())
                Assert.Equal(80D, CDec(b.Rows(0)("PRate")))
                ' The master tables are reloaded before the search, as ChangeBarcodes also does
                ' after it inserts its rows.
                ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
                before = ProgramDomain.Messages.Count
                MasterTests.SearchAndLoad("ProductName", "H27 Upload Soap")
                ' Joining the new messages gives an empty string only when the search raised no
                ' message at all.
                Assert.Equal("", String.Join("|", ProgramDomain.Messages.Skip(before)))
                ' Two rows are row 0 plus the single barcode row of H27P1.
                Assert.Equal(2, ProgramDomain.Ui(Function() f.GridData.Rows))
                ProgramDomain.Ui(Sub() f.Dispose())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_product_saved_is_loaded_by_the_barcode_search_in_the_same_session()
        ProgramDomain.Pos.Run(AddressOf SavedProduct)
    End Sub

    ''' <summary>The product master's save, then Barcode Registration's F3 search without a new
    ''' login: the product's barcode row, with its P.V., in the grid and no message.</summary>
    Private Shared Sub SavedProduct()
        ProgramDomain.Check(
            Sub()
                ' The barcode is read from the database while the product master form p is still
                ' open, and the form is closed only afterwards.
                Dim p = ProductPartyTests.SaveProduct("H32 Barcode Soap")
                Dim bar = CStr(Db.Scalar("SELECT b.Barcode FROM M_BarcodeMaster b JOIN M_ProductMaster p ON b.ProdId=p.ProdId WHERE p.ProductName=@p0", "H32 Barcode Soap"))
                ProgramDomain.Ui(Sub() p.Close())
                Dim main = Mdi()
                ProgramDomain.Ui(Sub() main.BarcodeRegistrationToolStripMenuItem.PerformClick())
                Dim f = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmBarcodeMaster)().First())
                Dim before = ProgramDomain.Messages.Count
                ' Unlike the other two tests, no Load_MasterTables call comes between the product
                ' save and this search.
                MasterTests.SearchAndLoad("ProductName", "H32 Barcode Soap")
                Assert.Equal("", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal(2, ProgramDomain.Ui(Function() f.GridData.Rows))
                ' Column 10 shows the barcode, as it also does in ChangeBarcodes; the database
                ' value is trimmed before it is compared.
                Assert.Equal(bar.Trim(), ProgramDomain.Ui(Function() f.GridData.Cell(1, 10).Text))
                ' Column 22 holds the P.V., which shows as "5" after the product master's save.
                Assert.Equal("5", ProgramDomain.Ui(Function() f.GridData.Cell(1, 22).Text))
                ProgramDomain.Ui(Sub() f.Dispose())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_products_barcodes_are_found_changed_and_a_batch_added()
        ProgramDomain.Pos.Run(AddressOf ChangeBarcodes)
    End Sub

    Private Shared Sub ChangeBarcodes()
        ProgramDomain.Check(
            Sub()
                ' A product with one barcode, as the product master saves it.
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,ActiveStatus,ItemType,ProductType,MRP,DP,BatchNo) VALUES(@p0,@p1,'Y','G','P',120,100,@p2)", "H33P1", "H33 Barcode Oil", "H33B1")
                ' Val1 5 here is asserted again at 165 on the batch that the test adds later.
                Db.Exec("INSERT INTO M_BarcodeMaster(BId,GenerateBy,GenerateDate,SupplierCode,ProdId,BatchNo,BType,BarcodeType,BCode,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,Remarks,ActiveStatus,UserId,LastModified,DP1,Val1,Val2,CV,RP) " &
                        "VALUES(3301,'WR','2026-01-01','0',@p0,@p1,'B','Barcode',3301001,@p2,'N','2026-01-01','2030-01-01',80,120,100,'','Y',1,'',0,5,7,6,0)", "H33P1", "H33B1", "H33BC1")
                Dim main = Mdi()
                ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
                ProgramDomain.Ui(Sub() main.BarcodeRegistrationToolStripMenuItem.PerformClick())
                Dim f = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmBarcodeMaster)().First())
                MasterTests.SearchAndLoad("ProductName", "H33 Barcode Oil")
                Assert.Equal(2, ProgramDomain.Ui(Function() f.GridData.Rows))
                Assert.Equal("H33BC1", ProgramDomain.Ui(Function() f.GridData.Cell(1, 10).Text))
                ' Saved as loaded: nothing changed.
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                ' Saving the grid as it was loaded produces exactly one message, "No Detail
                ' Found.", and nothing else.
                Assert.Equal("No Detail Found.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     ' Column 5 edits the MRP (130, asserted at 161), and column
                                     ' 11 edits the remark, whose ";" has to survive the save.
                                     f.GridData.Cell(1, 5).Text = "130"
                                     f.GridData.Cell(1, 11).Text = "H33 shelf; top"
                                     ' BtnAdd appends grid row 2, and its column 19 takes the new
                                     ' batch number.
                                     f.BtnAdd.PerformClick()
                                     f.GridData.Cell(2, 19).Text = "H33B2"
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Equal("Record Modified Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                ' ORDER BY BatchNo puts the edited H33B1 row at index 0 and the added H33B2 row at
                ' index 1.
                Dim b = Db.Table("SELECT BatchNo, Barcode, MRP, Val1, Remarks FROM M_BarcodeMaster WHERE ProdId=@p0 ORDER BY BatchNo", "H33P1")
                Assert.Equal(2, b.Rows.Count)
                Assert.Equal("H33BC1", CStr(b.Rows(0)("Barcode")).Trim())
                Assert.Equal(130D, CDec(b.Rows(0)("MRP")))
                Assert.Equal("H33 shelf; top", CStr(b.Rows(0)("Remarks")))
                Assert.Equal("H33B2", CStr(b.Rows(1)("BatchNo")).Trim())
                ' The added batch gets a generated barcode that begins with "BRC".
                Assert.StartsWith("BRC", CStr(b.Rows(1)("Barcode")))
                Assert.Equal(5D, CDec(b.Rows(1)("Val1")))
                ' Saving the new batch also writes exactly one M_BatchMaster row for it.
                Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM M_BatchMaster WHERE ProdId=@p0 AND BatchNo=@p1", "H33P1", "H33B2")))
                ProgramDomain.Ui(Sub() f.Dispose())
            End Sub)
    End Sub
End Class
