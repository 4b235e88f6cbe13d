' The product and party masters beyond their round trips in MasterTests: a product's
' picture, its PV written into all its batches, a modify that keeps one opening-stock entry,
' a pasted ";" left out of the values saved in their columns, IsDiscount N with no discount, and a
' party's member ID. Its rows carry H34 or 34.
Imports POS_VelraTec

Public Class ProductPartyTests

    <Fact>
    Public Sub A_products_picture_is_saved_and_shown_when_the_product_is_loaded()
        ProgramDomain.Pos.Run(AddressOf ProductPicture)
    End Sub

    ''' <summary>"Upload Image", the JPG picked in the file dialog, Save: ProdImg holds the file; the
    ''' F3 search loads the product with its picture.</summary>
    Private Shared Sub ProductPicture()
        ProgramDomain.Check(
            Sub()
                Dim jpg = IO.Path.Combine(IO.Path.GetTempPath(), "h34_" & Guid.NewGuid().ToString("N") & ".jpg")
                Using bmp As New Bitmap(4, 4)
                    bmp.Save(jpg, Imaging.ImageFormat.Jpeg)
                End Using
                Dim m = MasterTests.Masters("FrmProductMaster")
                Dim f = CType(MasterTests.OpenStatic(m.Item, "FrmProductMaster"), FrmProductMaster)
                ProgramDomain.Ui(Sub() m.Fill(f))
                AnswerFileDialog(jpg)
                ProgramDomain.Ui(Sub() Raise(f.LblImageUpload, "OnClick", EventArgs.Empty))
                ProgramDomain.Settle(1000)
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.TxtProdName.Text = "H34 Picture Soap"
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal(IO.File.ReadAllBytes(jpg), CType(Db.Scalar("SELECT ProdImg FROM M_ProductMaster WHERE ProductName=@p0", "H34 Picture Soap"), Byte()))
                Assert.Null(ProgramDomain.Ui(Function() f.PicProduct.Image))
                MasterTests.SearchAndLoad("ProductName", "H34 Picture Soap")
                Assert.Equal(4, ProgramDomain.Ui(Function() f.PicProduct.Image.Width))
                IO.File.Delete(jpg)
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub Update_PV_writes_the_PV_into_all_batches_of_the_product()
        ProgramDomain.Pos.Run(AddressOf UpdatePV)
    End Sub

    ''' <summary>A product saved by the form and given a second batch, loaded by the search; a new PV
    ''' and "Update PV".</summary>
    Private Shared Sub UpdatePV()
        ProgramDomain.Check(
            Sub()
                Dim f = SaveProduct("H34 PV Oil")
                Dim code = CStr(Db.Scalar("SELECT ProdId FROM M_ProductMaster WHERE ProductName=@p0", "H34 PV Oil"))
                Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,MRP,DP,Val2,ActiveStatus) VALUES(@p0,'H34B2','H34BC2',120,100,5,'Y')", code)
                MasterTests.SearchAndLoad("ProductName", "H34 PV Oil")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.TxtPV.Text = "9"
                                     f.BtnUpdatePV.PerformClick()
                                 End Sub)
                Assert.Equal("PV Updated Against All Batches of " & code & ".", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal({9D, 9D}, Db.Table("SELECT Val2 FROM M_BarcodeMaster WHERE ProdId=@p0", code).Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))).ToArray())
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_modify_of_a_product_with_opening_stock_leaves_one_opening_stock_entry()
        ProgramDomain.Pos.Run(AddressOf ModifyOpeningStock)
    End Sub

    ''' <summary>A product saved with opening stock 7, loaded by the search, its name and MRP
    ''' changed and modified: still one opening-stock entry of 7.</summary>
    Private Shared Sub ModifyOpeningStock()
        ProgramDomain.Check(
            Sub()
                Dim f = SaveProduct("H32 Stock Soap")
                Dim code = CStr(Db.Scalar("SELECT ProdId FROM M_ProductMaster WHERE ProductName=@p0", "H32 Stock Soap"))
                MasterTests.SearchAndLoad("ProductName", "H32 Stock Soap")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.TxtProdName.Text = "H32 Stock Soap M"
                                     f.TxtMRP.Text = "125"
                                     f.BtnSave.PerformClick()
                                 End Sub)
                Assert.Equal("Record Modified Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal({7D}, Db.Table("SELECT Qty FROM TrnStockJV WHERE ProdId=@p0 AND JType='O'", code).Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))).ToArray())
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_pasted_semicolon_is_left_out_and_the_values_stay_in_their_columns()
        ProgramDomain.Pos.Run(AddressOf PastedSemicolon)
    End Sub

    ''' <summary>A description pasted with a ";" (a typed one is swallowed) and no discount: the row
    ''' holds the description without the ";", its rates in their columns and IsDiscount N.</summary>
    Private Shared Sub PastedSemicolon()
        ProgramDomain.Check(
            Sub()
                Dim before = ProgramDomain.Messages.Count
                Dim f = SaveProduct("H34 Semicolon Soap", "For hands; and face")
                Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Dim p = Db.Table("SELECT ProductDesc, MRP, DP, IsDiscount FROM M_ProductMaster WHERE ProductName=@p0", "H34 Semicolon Soap")
                Assert.Equal("For hands and face", CStr(p.Rows(0)("ProductDesc")).Trim())
                Assert.Equal({120D, 100D}, {CDec(p.Rows(0)("MRP")), CDec(p.Rows(0)("DP"))})
                Assert.Equal("N", CStr(p.Rows(0)("IsDiscount")))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    ''' <summary>The product master opened from its menu, its required boxes filled, named and saved; the
    ''' form stays open.</summary>
    Friend Shared Function SaveProduct(name As String, Optional description As String = Nothing) As FrmProductMaster
        Dim m = MasterTests.Masters("FrmProductMaster")
        Dim f = CType(MasterTests.OpenStatic(m.Item, "FrmProductMaster"), FrmProductMaster)
        ProgramDomain.Ui(Sub() m.Fill(f))
        ProgramDomain.Ui(Sub()
                             f.TxtProdName.Text = name
                             If description IsNot Nothing Then f.TxtDesc.Text = description
                             f.BtnSave.PerformClick()
                         End Sub)
        Return f
    End Function

    <Fact>
    Public Sub A_members_ID_fills_the_partys_form_number_and_an_unknown_ID_is_cleared()
        ProgramDomain.Pos.Run(AddressOf MemberId)
    End Sub

    ''' <summary>An unknown ID is refused and emptied; a member's ID brings its form number, saved
    ''' with the party.</summary>
    Private Shared Sub MemberId()
        ProgramDomain.Check(
            Sub()
                Db.Exec("DELETE FROM MstDist WHERE IDNo='34M1'")
                Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('34M1',3401,'Y','H34 Member','x','1','Lane 34','Mumbai','9000000034',0)")
                Dim m = MasterTests.Masters("FrmPartyMaster")
                Dim f = CType(MasterTests.OpenStatic(m.Item, "FrmPartyMaster"), FrmPartyMaster)
                ProgramDomain.Ui(Sub() m.Fill(f))
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     f.TxtIdNo.Focus()
                                     f.TxtIdNo.Text = "34NONE"
                                     f.TxtName.Focus()
                                 End Sub)
                Assert.Equal("Id Not Found!!!", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal("", ProgramDomain.Ui(Function() f.TxtIdNo.Text))
                ProgramDomain.Ui(Sub()
                                     f.TxtIdNo.Focus()
                                     f.TxtIdNo.Text = "34M1"
                                     f.TxtName.Focus()
                                     f.TxtName.Text = "H34 Member Party"
                                 End Sub)
                Assert.Equal("3401", ProgramDomain.Ui(Function() f.TxtIDsFormNo.Text))
                ProgramDomain.Ui(Sub() f.BtnSave.PerformClick())
                Assert.Equal("3401", CStr(Db.Scalar("SELECT PartyFormNo FROM M_LedgerMaster WHERE PartyName=@p0", "H34 Member Party")).Trim())
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
