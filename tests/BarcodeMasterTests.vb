' The barcode master (issue 22): products of a CSV upload saved through USP_SaveMultiProduct.
Imports POS_VelraTec

Public Class BarcodeMasterTests

    <Fact>
    Public Sub Uploaded_products_are_saved_with_their_opening_batch()
        ProgramDomain.Pos.Run(AddressOf UploadProducts)
    End Sub

    Private Shared Sub UploadProducts()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                ProgramDomain.Ui(Sub() main.BarcodeRegistrationToolStripMenuItem.PerformClick())
                Dim f = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmBarcodeMaster)().First())
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.ChkUploadProduct.Checked = True
                                     f.GridData.Rows = 2
                                     Dim vals() As String = {"H27P1", "H27 Upload Soap", "120", "80", "100", "5", "6", "7", "H27Co", "H27B1", "31-Dec-2027", "01-Jan-2026", "1", "", "R1", "1"}
                                     For c = 1 To vals.Length
                                         f.GridData.Cell(1, c).Text = vals(c - 1)
                                     Next
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Contains(ProgramDomain.Messages.Skip(before), Function(m) m.Contains("All Product(s) Uploaded"))
                Dim p = Db.Table("SELECT ProductName, MRP, DP FROM M_ProductMaster WHERE ProdId=@p0", "H27P1")
                Assert.Equal(1, p.Rows.Count)
                Assert.Equal("H27 Upload Soap", CStr(p.Rows(0)("ProductName")).Trim())
                Assert.Equal(120D, CDec(p.Rows(0)("MRP")))
                Dim b = Db.Table("SELECT BatchNo, PRate, MRP FROM M_BarcodeMaster WHERE ProdId=@p0", "H27P1")
                Assert.Equal(1, b.Rows.Count)
                Assert.Equal("H27B1", CStr(b.Rows(0)("BatchNo")).Trim())
                Assert.Equal(80D, CDec(b.Rows(0)("PRate")))
                ProgramDomain.Ui(Sub() f.Dispose())
            End Sub)
    End Sub
End Class
