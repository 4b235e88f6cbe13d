' The program's shared service paths as its jobs use them: the connection lookup, MyWs's
' RetrData/FireQuery, a Class_Funs combo fill, Add_SqlTransaction and Generate_Insert_Query,
' and the main window's wallet header. Setup rows carry 21.
Imports POS_VelraTec

Public Class ServiceTests

    Private Shared Function WebSetting(key As String) As String
        ' The web service's own config is read from the output folder, so the expected host, port
        ' and SQL server come from the same file that configures the program.
        Dim cfg As New Xml.XmlDocument
        cfg.Load(IO.Path.Combine(ProgramDomain.OutDir, "WebService.exe.config"))
        ' The key goes into an XPath filter on add elements and the value attribute is returned; a
        ' missing key makes SelectSingleNode return Nothing, and then .Value throws.
        Return cfg.SelectSingleNode("//add[@key='" & key & "']/@value").Value
    End Function

    <Fact>
    Public Sub FetchIP_reads_the_csz_and_connects_to_the_stand_ins()
        ProgramDomain.Pos.Run(AddressOf FetchIPConnects)
    End Sub

    Private Shared Sub FetchIPConnects()
        ProgramDomain.Check(
            Sub()
                ' FetchIP takes its settings from this file under AppPath, so a missing file shows
                ' up here rather than as a failed connection.
                Assert.True(IO.File.Exists(AppPath & "POS_VelraTec.csz"))
                ProgramDomain.Ui(Sub()
                                     ' The URL is reset to an address that cannot answer, and Cnn
                                     ' is replaced by an unopened connection, so the values
                                     ' checked below can only have been set by FetchIP.
                                     MyWs.Url = "http://0.0.0.0/none"
                                     Cnn = New SqlClient.SqlConnection
                                 End Sub)
                ' FetchIP is expected to return the text "True", not a Boolean.
                Assert.Equal("True", ProgramDomain.Ui(Function() FetchIP()))
                ' The service URL is the config's Host and Port joined to the fixed path
                ' /MyWebService/bisplservice.asmx.
                Assert.Equal("http://" & WebSetting("Host") & ":" & WebSetting("Port") & "/MyWebService/bisplservice.asmx", MyWs.Url)
                Assert.Equal(ConnectionState.Open, Cnn.State)
                Assert.Equal(WebSetting("SqlServer"), Cnn.DataSource)
                Assert.Equal("VelraTec", Cnn.Database)
            End Sub)
    End Sub

    <Fact>
    Public Sub FireQuery_writes_a_row_that_RetrData_reads()
        ProgramDomain.Pos.Run(AddressOf FireAndRetr)
    End Sub

    Private Shared Sub FireAndRetr()
        ProgramDomain.Check(
            Sub()
                ' The row goes in through the service and is read back both from the database and
                ' through RetrData, so both MyWs calls are checked against one row; code 2191
                ' keeps it apart from other rows.
                Assert.True(MyWs.FireQuery("INSERT INTO M_BankMaster(BankCode,BankName,ActiveStatus) VALUES(2191,'Ws Bank 21','Y')", DsnName, UserName, Passw))
                Assert.Equal("Ws Bank 21", CStr(Db.Scalar("SELECT BankName FROM M_BankMaster WHERE BankCode=2191")))
                Dim ds As New DataSet
                ' RetrData fills the DataSet under the table name it is given, which is how the
                ' result is found as Bank21.
                MyWs.RetrData(ds, "Bank21", "SELECT BankCode,BankName FROM M_BankMaster WHERE BankCode=2191", DsnName, UserName, Passw)
                Assert.Equal(1, ds.Tables("Bank21").Rows.Count)
                Assert.Equal("Ws Bank 21", CStr(ds.Tables("Bank21").Rows(0)("BankName")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Add_SqlTransaction_batch_is_all_or_nothing()
        ProgramDomain.Pos.Run(AddressOf AllOrNothing)
    End Sub

    Private Shared Sub AllOrNothing()
        ProgramDomain.Check(
            Sub()
                ' Kept as a lambda so the same count query runs again after each batch.
                Dim count = Function() CInt(Db.Scalar("SELECT COUNT(*) FROM M_BankMaster WHERE BankCode IN (2192,2193)"))
                ' The second insert repeats code 2192, so the batch is expected to fail, and
                ' because it is wrapped by Add_SqlTransaction the first insert must not survive
                ' that failure.
                Dim bad = Add_SqlTransaction("INSERT INTO M_BankMaster(BankCode,BankName) VALUES(2192,'Tx 21'); INSERT INTO M_BankMaster(BankCode,BankName) VALUES(2192,'Tx 21 again');")
                Dim err = Assert.ThrowsAny(Of Exception)(Sub() MyWs.FireQuery(bad, DsnName, UserName, Passw))
                ' Zero rows after the failed batch shows the first insert was undone together with
                ' it.
                Assert.Equal(0, count())
                ' The same wrapper around two different codes commits both rows, so the count goes
                ' from 0 to 2.
                Assert.True(MyWs.FireQuery(Add_SqlTransaction("INSERT INTO M_BankMaster(BankCode,BankName) VALUES(2192,'Tx 21'); INSERT INTO M_BankMaster(BankCode,BankName) VALUES(2193,'Tx 21 b');"), DsnName, UserName, Passw))
                Assert.Equal(2, count())
            End Sub)
    End Sub

    <Fact>
    Public Sub Generate_Insert_Query_keeps_text_values_as_typed()
        ProgramDomain.Pos.Run(AddressOf InsertQuery)
    End Sub

    Private Shared Sub InsertQuery()
        ProgramDomain.Check(
            Sub()
                ' The main window is brought up before Generate_Insert_Query is used.
                Mdi()
                ' Text goes in quoted as it is, even when it reads as a number or a boolean; a number as a number.
                Assert.True(MyWs.FireQuery(Generate_Insert_Query("M_BankMaster", New Object() {"BankCode", "BankName", "Remarks"}, New Object() {"2194", "00123", "1,234"}), DsnName, UserName, Passw))
                ' Here BankCode is passed as an Integer and BankName as the text "True", which
                ' must be stored as those four letters.
                Assert.True(MyWs.FireQuery(Generate_Insert_Query("M_BankMaster", New Object() {"BankCode", "BankName"}, New Object() {2195, "True"}), DsnName, UserName, Passw))
                Dim rows = Db.Table("SELECT BankName,Remarks FROM M_BankMaster WHERE BankCode IN (2194,2195) ORDER BY BankCode").Rows
                ' The leading zeros of 00123 and the comma in 1,234 survive, which shows these
                ' texts were not parsed as numbers.
                Assert.Equal("00123", CStr(rows(0)("BankName")))
                Assert.Equal("1,234", CStr(rows(0)("Remarks")))
                Assert.Equal("True", CStr(rows(1)("BankName")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Combo_ActiveDeactive_fills_the_bank_masters_status()
        ProgramDomain.Pos.Run(AddressOf ComboFill)
    End Sub

    Private Shared Sub ComboFill()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                Dim req = OpenFromMenu("FrmPaymentRequest")
                ' "Add new" beside the bank opens the bank master, whose load fills its status combo.
                ProgramDomain.Ui(Sub() Raise(CType(req, FrmPaymentRequest).LblAddNew, "OnClick", EventArgs.Empty))
                ' The bank master opens as an MDI child of the main window, so it is looked for
                ' among main.MdiChildren.
                Dim bank = ProgramDomain.Ui(Function() CType(main.MdiChildren.First(Function(x) TypeOf x Is FrmBankMaster), FrmBankMaster))
                ' Each item is rendered as its display text, an equals sign and its ValueMember
                ' column, such as Active=Y, so the shown text and the stored value are checked
                ' together.
                Dim items = ProgramDomain.Ui(Function() bank.CmbStatus.Items.Cast(Of Object)().Select(Function(o) bank.CmbStatus.GetItemText(o) & "=" & CStr(CType(o, DataRowView)(bank.CmbStatus.ValueMember))).ToArray())
                ' Order counts as well: Active must come before Deactive.
                Assert.Equal(New String() {"Active=Y", "Deactive=N"}, items)
                ProgramDomain.Ui(Sub()
                                     bank.Close()
                                     req.Close()
                                 End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_header_wallet_balances_equal_the_vouchers_set_up()
        ProgramDomain.Pos.Run(AddressOf HeaderBalance)
    End Sub

    Private Shared Sub HeaderBalance()
        ProgramDomain.Check(
            Sub()
                Dim main = Mdi()
                ' The four header labels are read with Val, so a label with no number reads as 0
                ' instead of throwing.
                Dim read = Function() ProgramDomain.Ui(Function() {Val(main.LblWalletBalance.Text), Val(main.LblEWalletBalance.Text), Val(main.LblNEWalletBalance.Text), Val(main.LblPVWalletBalance.Text)})
                ' Clicking the wallet label refreshes the balances; reading them before the
                ' vouchers lets the test work whatever balances the database already holds.
                ProgramDomain.Ui(Sub() Raise(main.LblWalletBalance, "OnClick", EventArgs.Empty))
                Dim before = read()
                ' Parameters are debit party, credit party, amount and the two account keys; every
                ' voucher uses VoucherNo 2150.
                Dim voucher = "INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,ActiveStatus,AccParentKey,AccTransKey) VALUES(1,2150,GETDATE(),'WR',@p0,@p1,@p2,'header 21','Y',@p3,@p4)"
                Db.Exec(voucher, "RT", "WR", 300, "W", "E")
                Db.Exec(voucher, "RT", "WR", 120, "W", "N")
                ' This voucher runs from WR to WD, so it counts against WR.
                Db.Exec(voucher, "WR", "WD", 20, "W", "N")
                Db.Exec(voucher, "RT", "WR", 50, "P", "E")
                ProgramDomain.Ui(Sub() Raise(main.LblWalletBalance, "OnClick", EventArgs.Empty))
                Dim after = read()
                ' Traced: W/E 300 plus W/N 120 less W/N 20 gives +400 on the main wallet, +300 on
                ' E and +100 on N, while the P/E 50 shows only on the PV wallet.
                Assert.Equal(before(0) + 400, after(0))
                Assert.Equal(before(1) + 300, after(1))
                Assert.Equal(before(2) + 100, after(2))
                Assert.Equal(before(3) + 50, after(3))
            End Sub)
    End Sub
End Class
