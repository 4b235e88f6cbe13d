' The masters (issues 15, 22, 23): each opened from the main window's static menu, a record saved
' through the form's own Save, found by the MDI's F3 search, loaded into the form ("&Modify"),
' changed and saved again; the list report exported to a file.
Imports POS_VelraTec

''' <summary>
''' The theory runs one round trip for each entry of Masters. The fixed tests cover the tax master,
''' the permission master, a search after a second master was closed, refused blank names and the
''' list export. Each test runs its body inside its own ProgramDomain.Pos.Run.
''' </summary>
Public Class MasterTests

    ''' <summary>One master of the MDI's static menu: the menu item that opens it, its table, its
    ''' code and name columns, and what else the user picks before saving.</summary>
    Public Class Master
        ''' <summary>
        ''' Evaluated against the main window at run time, because OpenStatic calls it with the
        ''' window it finds. An entry therefore holds only the way to reach its menu item, never the
        ''' item itself.
        ''' </summary>
        Public Item As Func(Of FrmMDINew, ToolStripMenuItem)
        Public Form As String
        ''' <summary>
        ''' Table, CodeCol and NameCol build the round trip's SQL: the new code is read by name
        ''' after the first save, and the name is read back by code after the second. NameCol is
        ''' also the F3 search field. Three masters share M_LedgerMaster with PartyCode and
        ''' PartyName, so only the typed name tells their rows apart.
        ''' </summary>
        Public Table As String
        Public CodeCol As String
        Public NameCol As String
        ''' <summary>
        ''' Optional; when it is Nothing, only the name box is filled before Save. It runs before
        ''' the name is typed, so the name written last is never overwritten by it.
        ''' </summary>
        Public Fill As Action(Of Form)
        ''' <summary>
        ''' The text box that takes the name in both the first save and the modify; the product
        ''' master overrides it with TxtProdName.
        ''' </summary>
        Public NameBox As String = "TxtName"
        ''' <summary>Checks of the other rows a new record writes (its code given).</summary>
        Public Saved As Action(Of Object)
    End Class

    ''' <summary>
    ''' Searches every nested control, not only the form's direct children. First throws when no
    ''' control has the name, and CType throws when the control is not a T, so a renamed control
    ''' fails the test at once.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>The first real entry of a combo (not its "-- Select --" line).</summary>
    Private Shared Sub PickFirst(f As Form, combo As String)
        ' Steps through the items from index 0 and stops at the first whose SelectedValue reads
        ' above zero through Val. For values 0, 4 and 7 it stops at index 1. An empty or
        ' non-numeric value reads 0 and is passed over; when no value is above zero, the last item
        ' stays selected.
        Dim c = Ctl(Of ComboBox)(f, combo)
        For i = 0 To c.Items.Count - 1
            c.SelectedIndex = i
            If Val(CStr(c.SelectedValue)) > 0 Then Exit Sub
        Next
    End Sub

    ''' <summary>A state that has cities, and its first city.</summary>
    Private Shared Sub PickStateWithCity(f As Form)
        ' The city combo is read again after each state is chosen, so the loop ends on the first
        ' state for which PickFirst finds a city above zero. With no such state, the last state
        ' and whatever PickFirst left stay selected.
        Dim st = Ctl(Of ComboBox)(f, "CmbState")
        For i = 0 To st.Items.Count - 1
            st.SelectedIndex = i
            PickFirst(f, "CmbCity")
            If Val(CStr(Ctl(Of ComboBox)(f, "CmbCity").SelectedValue)) > 0 Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Keyed by the form's Name, which OpenStatic matches among the MDI children and the theory
    ''' receives through Names. There are twelve entries, so there are twelve theory cases.
    ''' </summary>
    Friend Shared ReadOnly Masters As New Dictionary(Of String, Master) From {
        {"FrmStateMaster", New Master With {.Item = Function(m) m.StateMasterToolStripMenuItem, .Table = "M_StateDivMaster", .CodeCol = "StateCode", .NameCol = "StateName"}},
        {"FrmCityMaster", New Master With {.Item = Function(m) m.ToolStripMenuItem7, .Table = "M_CityStateMaster", .CodeCol = "CityCode", .NameCol = "CityName", .Fill = Sub(f) PickFirst(f, "CmbState")}},
        {"FrmBankMaster", New Master With {.Item = Function(m) m.CategoryMasterToolStripMenuItem, .Table = "M_BankMaster", .CodeCol = "BankCode", .NameCol = "BankName"}},
        {"FrmCompBankersMaster", New Master With {.Item = Function(m) m.SubCategoryMasterToolStripMenuItem, .Table = "M_CompBankersMaster", .CodeCol = "CBCode", .NameCol = "BranchName", .Fill = Sub(f) PickFirst(f, "CmbBank")}},
        {"FrmTransportMaster", New Master With {.Item = Function(m) m.ProductMasterToolStripMenuItem, .Table = "M_LedgerMaster", .CodeCol = "PartyCode", .NameCol = "PartyName"}},
        {"FrmSupplierMaster", New Master With {.Item = Function(m) m.NewSupplierVendorToolStripMenuItem, .Table = "M_LedgerMaster", .CodeCol = "PartyCode", .NameCol = "PartyName"}},
        {"FrmCategoryMaster", New Master With {.Item = Function(m) m.SToolStripMenuItem, .Table = "M_CatMaster", .CodeCol = "CatId", .NameCol = "CatName"}},
        {"FrmSubCategoryMaster", New Master With {.Item = Function(m) m.SubCategoryMasterToolStripMenuItem1, .Table = "M_SubCatMaster", .CodeCol = "SubCatId", .NameCol = "SubCatName", .Fill = Sub(f) PickFirst(f, "CmbCategory")}},
        {"FrmTaxCategoryMaster", New Master With {.Item = Function(m) m.TaxCategoryMasterToolStripMenuItem, .Table = "M_TaxCatMaster", .CodeCol = "TxId", .NameCol = "TaxType"}},
        {"FrmUserMaster", New Master With {.Item = Function(m) m.UserToolStripMenuItem, .Table = "Inv_M_UserMaster", .CodeCol = "UserId", .NameCol = "UserName",
            .Fill = Sub(f)
                        ' A fixed password, then the first branch whose value reads above zero.
                        Ctl(Of TextBox)(f, "TxtPassword").Text = "pw22"
                        PickFirst(f, "CmbBranch")
                    End Sub}},
        {"FrmPartyMaster", New Master With {.Item = Function(m) m.NewPartyToolStripMenuItem, .Table = "M_LedgerMaster", .CodeCol = "PartyCode", .NameCol = "PartyName",
            .Fill = Sub(f)
                        ' A group first, then a state that has a city.
                        PickFirst(f, "CmbGroup")
                        PickStateWithCity(f)
                    End Sub}},
        {"FrmProductMaster", New Master With {.Item = Function(m) m.ProductMasterToolStripMenuItem1, .Table = "M_ProductMaster", .CodeCol = "ProdId", .NameCol = "ProductName", .NameBox = "TxtProdName",
            .Fill = Sub(f)
                        ' Category before sub-category, so the sub-category pick sees that combo
                        ' as it stands once the category is set.
                        PickFirst(f, "CmbCategory")
                        PickFirst(f, "CmbSubCat")
                        ' These texts are what Saved checks afterwards: MRP 120 on the barcode
                        ' row, and opening quantity 7 as the sum of the product's 'O' rows in
                        ' TrnStockJV.
                        Ctl(Of TextBox)(f, "TxtMRP").Text = "120"
                        Ctl(Of TextBox)(f, "TxtDP").Text = "100"
                        Ctl(Of TextBox)(f, "TxtPV").Text = "5"
                        Ctl(Of TextBox)(f, "TxtOpStkQty").Text = "7"
                        ' The barcode type: leaving it gives the new product its barcode.
                        Dim bt = Ctl(Of ComboBox)(f, "CmbBarType")
                        ' Focus goes to the combo before its index is set and then moves to
                        ' TxtMRP, so the combo is left after the selection, which is what the
                        ' comment above ties to the barcode.
                        bt.Focus()
                        bt.SelectedIndex = 0
                        Ctl(Of TextBox)(f, "TxtMRP").Focus()
                    End Sub,
            .Saved = Sub(code)
                         ' Its barcode, its tax row of the company's state and its opening stock.
                         Dim bar = Db.Table("SELECT Barcode, MRP, DP FROM M_BarcodeMaster WHERE ProdId=@p0", code)
                         ' Exactly one barcode row is required, so a second row for the same
                         ' product fails here just as no row would.
                         Assert.Equal(1, bar.Rows.Count)
                         Assert.StartsWith("BRC", CStr(bar.Rows(0)("Barcode")))
                         Assert.Equal(120D, CDec(bar.Rows(0)("MRP")))
                         Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM M_TaxMaster WHERE ProdCode=@p0", code)))
                         ' SUM over no rows yields NULL, which CDec cannot convert, so a missing
                         ' opening stock fails here rather than reading 0.
                         Assert.Equal(7D, CDec(Db.Scalar("SELECT SUM(Qty) FROM TrnStockJV WHERE ProdId=@p0 AND JType='O'", code)))
                     End Sub}}
    }

    ''' <summary>
    ''' One single-item Object array per key, the shape MemberData hands to the theory's form
    ''' parameter.
    ''' </summary>
    Public Shared ReadOnly Property Names As IEnumerable(Of Object())
        Get
            Return Masters.Keys.Select(Function(k) New Object() {k})
        End Get
    End Property

    <Theory, MemberData(NameOf(Names))>
    Public Sub A_master_saved_is_found_by_the_search_and_modified(form As String)
        ' CrossAppDomainDelegate takes no arguments, so the form name travels in a Case_ instance
        ' whose RoundTrip method is the target. The class is Serializable so that this instance
        ' can be carried to the domain Pos.Run uses.
        ProgramDomain.Pos.Run(New CrossAppDomainDelegate(AddressOf New Case_(form).RoundTrip))
    End Sub

    <Serializable>
    Private Class Case_
        Private ReadOnly form As String
        Sub New(form As String)
            Me.form = form
        End Sub
        Sub RoundTrip()
            ' Masters is read here, inside that domain, where its shared initializer builds the
            ' dictionary again, because shared fields belong to each AppDomain separately.
            ProgramDomain.Check(Sub() MasterRoundTrip(Masters(form), form))
        End Sub
    End Class

    ''' <summary>Clicks the static menu item and returns the child it opened.</summary>
    Friend Shared Function OpenStatic(item As Func(Of FrmMDINew, ToolStripMenuItem), formName As String) As Form
        ' The child is found by Name after the click. First throws if the click opened none, and
        ' if two children share that name the first is returned.
        Dim main = Mdi()
        ProgramDomain.Ui(Sub() item(main).PerformClick())
        Return ProgramDomain.Ui(Function() main.MdiChildren.First(Function(f) f.Name = formName))
    End Function

    ''' <summary>F3 on the main window, the search type whose field is col, the value typed, Go, and
    ''' Enter on the grid's first row: the row is loaded into the active form.</summary>
    Friend Shared Sub SearchAndLoad(col As String, value As String)
        Dim main = Mdi()
        ProgramDomain.Ui(Sub() Raise(main, "OnKeyDown", New KeyEventArgs(Keys.F3)))
        ProgramDomain.Ui(Sub()
                             ' Picks the search type by the part of its value before the first
                             ' ";", trimmed and compared without case; for example, a value
                             ' "ProductName ; x" matches col "productname". If no item matches,
                             ' the loop ends on the last item and the search runs with it.
                             Dim c = main.CmbSearchType
                             For i = 0 To c.Items.Count - 1
                                 c.SelectedIndex = i
                                 If CStr(c.SelectedValue).Split(";"c)(0).Trim().ToLower() = col.ToLower() Then Exit For
                             Next
                             main.TxtSearchValue.Text = value
                             main.BtnGo.PerformClick()
                         End Sub)
        ' "1 of 1" requires exactly one hit, which is why every caller searches for a name or id
        ' that it alone wrote.
        Assert.Equal("1 of 1", ProgramDomain.Ui(Function() main.LblTRecords.Text))
        ' The user clicks the row's shown cell.
        ProgramDomain.Ui(Sub()
                             ' The cell is focused first so that the click raised next acts on row
                             ' 1's shown column.
                             main.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
                             Raise(main.GridData, "OnClick", EventArgs.Empty)
                         End Sub)
    End Sub

    Private Shared Sub MasterRoundTrip(m As Master, formName As String)
        Dim f = OpenStatic(m.Item, formName)
        ' Takes characters 3 to 10 of the form name, so "FrmStateMaster" gives "I22 StateMas". All
        ' twelve keys give different names, which keeps the three ledger-table masters apart in
        ' the search.
        Dim name = "I22 " & formName.Substring(3, 8)
        ' Only messages raised after this point are compared. Because they are joined with "|",
        ' any second message makes the Equal fail.
        Dim before = ProgramDomain.Messages.Count
        If m.Fill IsNot Nothing Then ProgramDomain.Ui(Sub() m.Fill(f))
        ProgramDomain.Ui(Sub()
                             Ctl(Of TextBox)(f, m.NameBox).Text = name
                             Ctl(Of Button)(f, "BtnSave").PerformClick()
                         End Sub)
        Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
        ' Table and column names come from the entry and are concatenated, because SQL parameters
        ' bind only values; the name itself goes in as @p0. ExecuteScalar returns Nothing when no
        ' row matches, which the NotNull check catches.
        Dim code = Db.Scalar("SELECT " & m.CodeCol & " FROM " & m.Table & " WHERE " & m.NameCol & "=@p0", name)
        Assert.NotNull(code)
        If m.Saved IsNot Nothing Then m.Saved(code)

        SearchAndLoad(m.NameCol, name)
        ' After the load, the form shows the saved name and its Save button reads "&Modify", so
        ' the second click must update the row rather than insert a new one.
        Assert.Equal(name, ProgramDomain.Ui(Function() Ctl(Of TextBox)(f, m.NameBox).Text))
        Assert.Equal("&Modify", ProgramDomain.Ui(Function() Ctl(Of Button)(f, "BtnSave").Text))
        before = ProgramDomain.Messages.Count
        ProgramDomain.Ui(Sub()
                             Ctl(Of TextBox)(f, m.NameBox).Text = name & " M"
                             Ctl(Of Button)(f, "BtnSave").PerformClick()
                         End Sub)
        Assert.Equal("Record Modified Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
        ' The stored name is trimmed before the comparison, so trailing spaces from the column do
        ' not fail it.
        Assert.Equal(name & " M", CStr(Db.Scalar("SELECT " & m.NameCol & " FROM " & m.Table & " WHERE " & m.CodeCol & "=@p0", code)).Trim())
        ProgramDomain.Ui(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub A_products_tax_saved_is_found_by_the_search_and_its_rate_modified()
        ProgramDomain.Pos.Run(AddressOf TaxRoundTrip)
    End Sub

    ''' <summary>A product without tax rows (inserted here, loaded as at login): its tax of the
    ''' company's state saved through the tax master, found by F3 and its VAT changed.</summary>
    Private Shared Sub TaxRoundTrip()
        ProgramDomain.Check(
            Sub()
                ' Written straight to the table, so the product starts without any M_TaxMaster
                ' row.
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,DP,ItemType,ProductType,ActiveStatus) VALUES(@p0,@p1,50,40,'P','P','Y')", "31TX1", "I31 Tax Soap")
                Mdi()
                ' Runs after the insert, so what it loads includes 31TX1 before the tax form is
                ' opened.
                ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
                Dim f = OpenStatic(Function(m) m.TaxMasterToolStripMenuItem, "FrmTaxMaster")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     ' The product is chosen by value, not by index, so the combo
                                     ' must hold 31TX1.
                                     Ctl(Of ComboBox)(f, "CmbProduct").SelectedValue = "31TX1"
                                     Ctl(Of TextBox)(f, "TxtVatTax").Text = "5"
                                     Ctl(Of Button)(f, "BtnSave").PerformClick()
                                 End Sub)
                Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                ' The saved rate is read for the company's state (CompStateCode), which is the row
                ' the form is expected to write.
                Assert.Equal(5D, CDec(Db.Scalar("SELECT VatTax FROM M_TaxMaster WHERE ProdCode=@p0 AND StateCode=@p1", "31TX1", CompStateCode)))

                SearchAndLoad("ProductName", "I31 Tax Soap")
                ' Saving emptied the boxes: the rate shown again is the row the search loaded.
                Assert.Equal(5.0, ProgramDomain.Ui(Function() Val(Ctl(Of TextBox)(f, "TxtVatTax").Text)))
                Assert.Equal("31TX1", ProgramDomain.Ui(Function() CStr(Ctl(Of ComboBox)(f, "CmbProduct").SelectedValue)))
                Assert.Equal("&Modify", ProgramDomain.Ui(Function() Ctl(Of Button)(f, "BtnSave").Text))
                before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     Ctl(Of TextBox)(f, "TxtVatTax").Text = "12"
                                     Ctl(Of Button)(f, "BtnSave").PerformClick()
                                 End Sub)
                Assert.Equal("Record Modified Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                ' One row holding 12 after the modify means the searched row was updated in place;
                ' an extra row would fail the count.
                Dim rows = Db.Table("SELECT VatTax FROM M_TaxMaster WHERE ProdCode=@p0", "31TX1")
                Assert.Equal(1, rows.Rows.Count)
                Assert.Equal(12D, CDec(rows.Rows(0)(0)))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub The_search_after_a_second_master_closed_loads_the_master_in_front()
        ProgramDomain.Pos.Run(AddressOf SearchAfterClose)
    End Sub

    ''' <summary>The state master open, the category master opened and closed by its
    ''' Cancel: F3 searches the states and loads the row into the state master.</summary>
    Private Shared Sub SearchAfterClose()
        ProgramDomain.Check(
            Sub()
                Dim f = OpenStatic(Masters("FrmStateMaster").Item, "FrmStateMaster")
                ' The category master is opened after the state master and closed by its own
                ' Cancel, which leaves the state master as the child that the F3 load must reach.
                Dim cat = OpenStatic(Masters("FrmCategoryMaster").Item, "FrmCategoryMaster")
                ProgramDomain.Ui(Sub() Ctl(Of Button)(cat, "BtnCancel").PerformClick())
                ' Relies on exactly one state row named Maharashtra in the existing data, because
                ' SearchAndLoad asserts "1 of 1".
                SearchAndLoad("StateName", "Maharashtra")
                Assert.Equal("Maharashtra", ProgramDomain.Ui(Function() Ctl(Of TextBox)(f, "TxtName").Text.Trim()))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_users_permissions_saved_are_found_by_the_search_and_replaced()
        ProgramDomain.Pos.Run(AddressOf PermissionRoundTrip)
    End Sub

    ''' <summary>The menu ids of the user's active permission rows, e.g. "1,3".</summary>
    Private Shared Function Allowed(user As Integer) As String
        ' Only rows with ActiveStatus 'Y' count, ordered by MenuId; when there are none, the
        ' result is an empty string.
        Return String.Join(",", Db.Table("SELECT MenuId FROM Inv_M_UserPermissionMaster WHERE UserId=@p0 AND ActiveStatus='Y' ORDER BY MenuId", user).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Function

    ''' <summary>The permission grid's lines (column 2 the MenuId) ticked in column 1: the ids given, or
    ''' with none given the ids ticked now.</summary>
    Private Shared Function Tick(f As Form, ParamArray ids() As Integer) As String
        ' Row 0 is skipped. When ids are given, each line's column 1 is set to "1" or "0" by
        ' whether its column 2 id is among them; either way, the ticked ids are then collected and
        ' sorted. For lines with ids 1, 2 and 3, Tick(f, 1, 3) sets the ticks to 1, 0, 1 and
        ' returns "1,3". A column 2 text that is not a number makes CInt throw.
        Dim g = Ctl(Of FlexCell.Grid)(f, "GridMenu")
        Dim now As New List(Of Integer)
        For r = 1 To g.Rows - 1
            If ids.Length > 0 Then g.Cell(r, 1).Text = If(ids.Contains(CInt(g.Cell(r, 2).Text)), "1", "0")
            If g.Cell(r, 1).Text = "1" Then now.Add(CInt(g.Cell(r, 2).Text))
        Next
        Return String.Join(",", now.OrderBy(Function(i) i))
    End Function

    ''' <summary>A new cashier's items ticked and saved, the cashier found again by F3 and his ticks
    ''' changed: his permission rows are replaced.</summary>
    Private Shared Sub PermissionRoundTrip()
        ProgramDomain.Check(
            Sub()
                ' User 3101 is written directly, and the load below follows the insert, as in the
                ' tax test.
                Db.Exec("INSERT INTO Inv_M_UserMaster(UserId,UserName,Passw,GroupID,BranchCode,IsAdmin,LoginStatus,ActiveStatus) VALUES(3101,@p0,'pw31',0,'WR','N','N','Y')", "I31 Cashier")
                Mdi()
                ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
                Dim f = OpenStatic(Function(m) m.PermissionToolStripMenuItem, "FrmUserPermissionMaster")
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     Ctl(Of ComboBox)(f, "CmbUser").SelectedValue = 3101
                                     Tick(f, 1, 3)
                                     Ctl(Of Button)(f, "BtnSave").PerformClick()
                                 End Sub)
                Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                Assert.Equal("1,3", Allowed(3101))

                ' Another user is selected first, so the ticks read after the search come from the
                ' search's load and not from 3101 still being selected.
                ProgramDomain.Ui(Sub() Ctl(Of ComboBox)(f, "CmbUser").SelectedValue = 1)
                SearchAndLoad("UserName", "I31 Cashier")
                ' Called without ids, Tick only reads the current ticks.
                Assert.Equal("1,3", ProgramDomain.Ui(Function() Tick(f)))
                before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     Tick(f, 3, 7)
                                     Ctl(Of Button)(f, "BtnSave").PerformClick()
                                 End Sub)
                Assert.Equal("Record Saved Successfully.", String.Join("|", ProgramDomain.Messages.Skip(before)))
                ' The result is "3,7", not "1,3,7": after the second save, menu 1 has no active
                ' row, so the rows are replaced rather than added to. The message is still the
                ' save message, not a modify one.
                Assert.Equal("3,7", Allowed(3101))
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub

    Public Shared ReadOnly Property Checked As IEnumerable(Of Object())
        Get
            ' Each pair is a form key of Masters and the message its Save must show for an empty
            ' name.
            Return {New Object() {"FrmPartyMaster", "Please Enter Party Name."}, New Object() {"FrmProductMaster", "Please Enter Product Name."}}
        End Get
    End Property

    <Theory, MemberData(NameOf(Checked))>
    Public Sub A_blank_name_is_refused_and_nothing_saved(form As String, message As String)
        ' Same carrying as Case_: both arguments travel in a Serializable Blank_ instance.
        ProgramDomain.Pos.Run(New CrossAppDomainDelegate(AddressOf New Blank_(form, message).Run))
    End Sub

    <Serializable>
    Private Class Blank_
        Private ReadOnly form, message As String
        Sub New(form As String, message As String)
            Me.form = form : Me.message = message
        End Sub
        Sub Run()
            ProgramDomain.Check(
                Sub()
                    Dim m = Masters(form)
                    Dim f = OpenStatic(m.Item, form)
                    ' Counted after the form opens and before Save, so any row the refused Save
                    ' wrote would change the second count.
                    Dim count = CInt(Db.Scalar("SELECT COUNT(*) FROM " & m.Table))
                    If m.Fill IsNot Nothing Then ProgramDomain.Ui(Sub() m.Fill(f))
                    Dim before = ProgramDomain.Messages.Count
                    ProgramDomain.Ui(Sub()
                                         ' Cleared after Fill, so the name is the only missing
                                         ' input.
                                         Ctl(Of TextBox)(f, m.NameBox).Text = ""
                                         Ctl(Of Button)(f, "BtnSave").PerformClick()
                                     End Sub)
                    Assert.Equal(message, String.Join("|", ProgramDomain.Messages.Skip(before)))
                    Assert.Equal(count, CInt(Db.Scalar("SELECT COUNT(*) FROM " & m.Table)))
                    ProgramDomain.Ui(Sub() f.Close())
                End Sub)
        End Sub
    End Class

    <Fact>
    Public Sub The_list_report_exported_to_a_file_holds_the_masters_rows()
        ProgramDomain.Pos.Run(AddressOf ExportList)
    End Sub

    ''' <summary>The Excel label of the main window with the state master active: the save dialog
    ''' gets a file name and Save; the file written holds the states of the table.</summary>
    Private Shared Sub ExportList()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                Dim f = OpenStatic(Masters("FrmStateMaster").Item, "FrmStateMaster")
                ' A fresh name in the temp folder. GUID format "N" gives 32 hex digits without
                ' hyphens, so no earlier file can match it.
                Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "i22_states_" & Guid.NewGuid().ToString("N"))
                AnswerFileDialog(path & ".xls")
                ProgramDomain.Ui(Sub() Raise(main.LblExcel, "OnClick", EventArgs.Empty))
                ProgramDomain.Settle(2000)
                ' Any file whose name starts with that prefix counts, whatever the program does to
                ' the answered ".xls" path. Exactly one must exist, and on failure the messages
                ' shown become the assertion's text.
                Dim written = IO.Directory.GetFiles(IO.Path.GetDirectoryName(path), IO.Path.GetFileName(path) & "*")
                Assert.True(written.Length = 1, String.Join("|", ProgramDomain.Messages))
                Dim text = IO.File.ReadAllText(written(0))
                ' Every state with a code above 0 must appear, trimmed, somewhere in the file's
                ' text.
                For Each r As DataRow In Db.Table("SELECT StateName FROM M_StateDivMaster WHERE StateCode>0").Rows
                    Assert.Contains(CStr(r(0)).Trim(), text)
                Next
                ProgramDomain.Ui(Sub() f.Close())
            End Sub)
    End Sub
End Class
