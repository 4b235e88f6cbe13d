' The party bill, the editable party bill and the discount bill from the database menu
' to the saved rows and the printed bill. Setup rows carry codes of their own (19...).
Imports POS_VelraTec

''' <summary>
''' Drives the party bill, the editable party bill and the discount bill forms as a user would,
''' through raised key and mouse events, SendKeys and typed keys, then checks the rows saved in the
''' bill, pay-mode, stock and voucher tables and the text of the printed report. Masters and Member
''' insert their setup rows only when a count finds them missing, and Masters then reloads the
''' program's master tables. OpenFresh, PickParty and AddLine are chained in that order to build a
''' bill, and SaveAndClose finishes it. Dialog answers are queued in ProgramDomain.Answers before a
''' save, and ProgramDomain.Messages is read from a count taken just before, so only that step's
''' messages are checked. The discount bill scenarios set the configured voucher value and reset it
''' in a Finally block.
''' </summary>
Public Class PartyBillTests

    ''' <summary>
    ''' Each fact hands a private scenario below to ProgramDomain.Pos.Run by address, so the fact's
    ''' name states the behaviour and the scenario holds the steps.
    ''' </summary>
    <Fact>
    Public Sub A_party_bill_saves_its_lines_with_IGST_for_a_party_of_another_state()
        ProgramDomain.Pos.Run(AddressOf SavePartyBill)
    End Sub

    <Fact>
    Public Sub The_editable_party_bill_loads_a_bill_by_its_number_and_saves_it_changed()
        ProgramDomain.Pos.Run(AddressOf EditPartyBill)
    End Sub

    <Fact>
    Public Sub A_discount_bill_redeems_the_member_s_voucher()
        ProgramDomain.Pos.Run(AddressOf SaveDiscountBill)
    End Sub

    <Fact>
    Public Sub A_party_bill_paid_from_the_wallet_lowers_the_party_s_wallet()
        ProgramDomain.Pos.Run(AddressOf PayFromWallet)
    End Sub

    <Fact>
    Public Sub A_party_bill_over_the_stock_is_refused()
        ProgramDomain.Pos.Run(AddressOf RefuseOverStock)
    End Sub

    <Fact>
    Public Sub A_party_bill_takes_a_product_found_by_part_of_its_name()
        ProgramDomain.Pos.Run(AddressOf FindByName)
    End Sub

    <Fact>
    Public Sub A_party_bill_line_changed_by_F3_takes_the_quantity_typed()
        ProgramDomain.Pos.Run(AddressOf EditLineQty)
    End Sub

    <Fact>
    Public Sub A_party_bill_paid_by_cheque_keeps_its_number_and_date_and_an_overpayment_is_warned_of()
        ProgramDomain.Pos.Run(AddressOf PayByCheque)
    End Sub

    <Fact>
    Public Sub A_party_bill_paid_by_card_shows_the_card_s_number_in_the_card_box_when_edited()
        ProgramDomain.Pos.Run(AddressOf EditCardBill)
    End Sub

    <Fact>
    Public Sub A_discount_bill_s_offer_line_is_billed_less_the_group_s_commission_and_extra_discount()
        ProgramDomain.Pos.Run(AddressOf OfferLineDiscount)
    End Sub

    ' A depot in another state (2) and two products of the head office (WR, state 1) with batches,
    ' tax and stock, loaded into the program's master tables as it loads them at login.
    Friend Shared Sub Masters()
        ' The whole block is guarded by the first product alone, so the ledger, products, batches,
        ' tax and stock are inserted once per database and reused by every scenario; the state and
        ' courier inserts carry their own NOT EXISTS guards as well.
        If CInt(Db.Scalar("SELECT COUNT(*) FROM M_ProductMaster WHERE ProdId='19P1'")) = 0 Then
            Db.Exec("INSERT INTO M_StateDivMaster(StateCode,StateName,WebStateId,Remarks,ActiveStatus) SELECT 2,'Gujarat',2,'','Y' WHERE NOT EXISTS(SELECT 1 FROM M_StateDivMaster WHERE StateCode=2)")
            Db.Exec("INSERT INTO M_CourierMaster(CourierId,CourierName,ActiveStatus) SELECT 19,'Courier 19','Y' WHERE NOT EXISTS(SELECT 1 FROM M_CourierMaster WHERE CourierId=19)")
            ' The depot's StateCode is 2 while the tax rows below are for state 1, which is what
            ' makes its bills carry IGST instead of CGST.
            Db.Exec("INSERT INTO M_LedgerMaster(PartyCode,PartyName,UserPartyCode,PCode,GroupId,PGroupID,ParentPartyCode,Address1,CityCode,CityName,StateCode,MobileNo,GSTIN,GSTRegType,ActiveStatus) " &
                    "VALUES('19D1','Depot Nineteen','19D1',19,1,0,'WR','Depot Road',0,'Surat',2,'9819000001','24AAAAA1919A1Z1','R','Y')")
            ' Each array reads ProdId, name, barcode, batch, MRP, DP, total tax %, and the two
            ' halves of that tax; for Tea 19 that is DP 100 at 12% (6 + 6), for Rice 19 DP 200 at
            ' 5% (2.5 + 2.5).
            For Each p In {New Object() {"19P1", "Tea 19", "19B1", "19B1", 112D, 100D, 12D, 6D, 6D},
                           New Object() {"19P2", "Rice 19", "19B2", "19B2", 210D, 200D, 5D, 2.5D, 2.5D}}
                ' MRP takes p(4) and DP takes p(5), while BatchNo takes p(3), so the batch and the
                ' barcode share the same text for both products.
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,ActiveStatus,ItemType,ProductType,IsCardIssue,CalcKitRate,PinIssue,HSNCode,UOM,TaxType,MRP,DP,BV,CV,PV,RP,ProdCommssn,Discount,IsDiscount,VDiscount,FundPoint,BatchNo,IsExpired,IsVProd) " &
                        "VALUES(@p0,@p1,'Y','E','P','N','Y','N','0902','PCS','CS',@p2,@p3,0,0,0,0,0,0,'N',0,0,@p4,'N','Y')", p(0), p(1), p(4), p(5), p(3))
                Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,DP1,ActiveStatus,Val1,Val2,CV,RP) " &
                        "VALUES(@p0,@p1,@p2,'N','2026-01-01','2030-01-01',50,@p3,@p4,@p4,'Y',0,0,0,0)", p(0), p(3), p(2), p(4), p(5))
                ' VatTax gets the total rate p(6) and STax and CSTTax get the two halves p(7) and
                ' p(8).
                Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ActiveStatus,STax,CSTTax,VatTax,ProdName) VALUES(@p0,1,'Y',@p1,@p2,@p3,@p4)", p(0), p(7), p(8), p(6), p(1))
                ' Ten units of each batch are put into the head office stock, which is the limit
                ' RefuseOverStock goes past.
                Db.Exec("INSERT INTO Im_CurrentStock(FSessId,FCode,ProdId,BatchCode,Barcode,Qty,SType,ActiveStatus,ProdType) VALUES(1,'WR',@p0,@p1,@p2,10,'I','Y','P')", p(0), p(3), p(2))
            Next
        End If
        Mdi()
        ' The master tables are reloaded after any insert, because the forms read products and
        ' parties from what was loaded rather than from the rows just written.
        ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
    End Sub

    ''' <summary>Types the party's name, presses Down (into the main window's search grid) and Enter
    ''' on its row, and leaves the box. The Enter goes, as the user's key, to the control that has the
    ''' focus then (the Tab the box sends for Down had moved it into the bill).</summary>
    Private Shared Sub PickParty(bill As FrmPartyBill, name As String)
        ' Focus comes before the text so the key handlers raised next act on this box.
        ProgramDomain.Ui(Sub()
                             bill.TxtPartyName.Focus()
                             bill.TxtPartyName.Text = name
                         End Sub)
        ' Down is raised through the protected OnKeyDown handler, while Enter below is sent with
        ' SendKeys so it reaches whatever control holds the focus after the Tab that Down causes.
        ProgramDomain.Ui(Sub() Raise(bill.TxtPartyName, "OnKeyDown", New KeyEventArgs(Keys.Down)))
        ProgramDomain.Ui(Sub() SendKeys.Send("{ENTER}"))
        ' LostFocus is raised last so the form fills the party's code and details from the row
        ' just taken; SavePartyBill checks that TxtPartyCode then reads 19D1.
        ProgramDomain.Ui(Sub() Raise(bill.TxtPartyName, "OnLostFocus", EventArgs.Empty))
    End Sub

    ''' <summary>Opens formName from the menu as the only window: under Mono a child opened while another
    ''' is open does not become the main window's ActiveMdiChild, which the party search fills.</summary>
    Friend Shared Function OpenFresh(formName As String) As Form
        Dim main = Mdi()
        ProgramDomain.Ui(Sub()
                             ' Every MDI child is closed first, so the form opened next is the
                             ' only child of the main window.
                             For Each f In main.MdiChildren.ToList()
                                 f.Close()
                             Next
                         End Sub)
        Return OpenFromMenu(formName)
    End Function

    ''' <summary>A control of a bill form by its name.</summary>
    Friend Shared Function Ctl(bill As Form, name As String) As Control
        ' Controls.Find searches nested containers too; First throws if no control of that name
        ' exists, which fails the test at once.
        Return ProgramDomain.Ui(Function() bill.Controls.Find(name, True).First())
    End Function

    ''' <summary>Scans a barcode, takes the batch it finds, types the quantity and clicks Add.</summary>
    Friend Shared Sub AddLine(bill As Form, barcode As String, qty As Integer)
        ' The controls are looked up by name so the same steps serve FrmPartyBill,
        ' FrmEditablePartyBill and FrmDiscountBill.
        Dim sType = Ctl(bill, "TxtSType"), box = Ctl(bill, "TxtBarcode")
        Dim qtyBox = Ctl(bill, "TxtQty"), add = CType(Ctl(bill, "BtnAdd"), Button)
        ProgramDomain.Ui(Sub()
                             ' The double-click is raised only when the scan-type box does not
                             ' already read B, so a form already in that mode is left unchanged.
                             If sType.Text <> "B" Then Raise(sType, "OnDoubleClick", EventArgs.Empty)
                             box.Text = barcode
                             ' Enter on the barcode box looks up the batch; the quantity and the
                             ' Add click come in a second Ui call, after that lookup has run.
                             Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                         End Sub)
        ProgramDomain.Ui(Sub()
                             qtyBox.Text = CStr(qty)
                             add.PerformClick()
                         End Sub)
    End Sub

    ''' <summary>A party bill of one line (19B1 x qty) for the depot, saved without printing; its row.</summary>
    Friend Shared Function NewPartyBill(qty As Integer) As DataRow
        ' One Tea 19 line at DP 100 gives a bill of 100, which EditPartyBill then finds on the
        ' edit form as 100.00.
        Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
        PickParty(bill, "Depot Nineteen")
        AddLine(bill, "19B1", qty)
        ProgramDomain.Ui(Sub() bill.CmbCourier.SelectedValue = 19)
        SaveAndClose(bill)
        ' SBillNo DESC picks the newest bill of the depot; with one line per bill here, its first
        ' row is the bill's only row.
        Return Db.Table("SELECT BillNo,SBillNo,UserSBillNo,UserBillNo,FSessId FROM TrnBillData WHERE FCode='19D1' ORDER BY SBillNo DESC").Rows(0)
    End Function

    ''' <summary>Saves the party bill (OK to the save, No to printing) and closes it.</summary>
    Private Shared Sub SaveAndClose(bill As FrmPartyBill)
        ' The message count is taken before the answers are queued, so the Contains below only
        ' looks at messages raised by this save.
        Dim before = ProgramDomain.Messages.Count
        ' Answers are taken in order: OK for the success message, then No for the print question,
        ' so no report viewer is left open.
        ProgramDomain.Answers.Enqueue("OK")
        ProgramDomain.Answers.Enqueue("No")
        ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
        ' Settle(1000) waits for the save and its dialogs before the messages are read.
        ProgramDomain.Settle(1000)
        Assert.Contains("Party Bill Generated Successfully.", ProgramDomain.Messages.Skip(before))
        ProgramDomain.Ui(Sub() bill.Close())
    End Sub

    ''' <summary>The report the last opened viewer shows, as text.</summary>
    Friend Shared Function PrintedText(viewers As List(Of FrmReportViewer)) As String
        ' The viewers already open before the save are excluded, and Last picks the newest of
        ' those that remain, so Viewers() must be called before BtnSave is clicked.
        Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().Except(viewers).Last())
        Dim report = CType(ProgramDomain.Ui(Function() viewer.ReportViewer.ReportSource), CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' ToText is not public on ReportDocument, so it is called through reflection to get the
        ' report as plain text for the Contains checks.
        Dim text = ProgramDomain.Ui(Function() CStr(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetMethod("ToText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(report, Nothing)))
        ' The viewer is closed once its text is read, so it is not counted by the next call to
        ' Viewers.
        ProgramDomain.Ui(Sub() viewer.Close())
        Return text
    End Function

    Friend Shared Function Viewers() As List(Of FrmReportViewer)
        Return ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().ToList())
    End Function

    Private Shared Sub SavePartyBill()
        ProgramDomain.Check(
            Sub()
                Masters()
                Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                Assert.Equal("19D1", ProgramDomain.Ui(Function() bill.TxtPartyCode.Text))
                AddLine(bill, "19B1", 2)
                AddLine(bill, "19B2", 1)
                ProgramDomain.Ui(Sub() bill.CmbCourier.SelectedValue = 19)
                ' Two Tea at 100 plus one Rice at 200 gives 400; the tax is inside the rate, so it
                ' adds nothing on top.
                Assert.Equal("400", ProgramDomain.Ui(Function() bill.TxtNetPayable.Text))
                Dim shown = Viewers()
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Answers.Enqueue("OK")
                ' Yes to the print question opens a report viewer, which PrintedText reads further
                ' down.
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
                ProgramDomain.Settle(1000)
                ' The exact array checks both the order of the two messages and that no other
                ' message was raised by the save.
                Assert.Equal({"Party Bill Generated Successfully.", "Do you want to Print Bill?"}, ProgramDomain.Messages.Skip(before).ToArray())

                ' A depot of state 2 billed from state 1: IGST only, inside the rate (2 x 100 at 12%, 1 x 200 at 5%).
                Dim lines = Db.Table("SELECT ProductId,Qty,Rate,TaxType,TaxAmount,CGSTAmount,IGST,IGSTAmount,NetAmount,NetPayable,TotalIGSTAmount,PartyName,SoldBy,CourierId,BillNo,SBillNo FROM TrnBillData WHERE FCode='19D1' ORDER BY ProductId")
                Assert.Equal(2, lines.Rows.Count)
                Dim l1 = lines.Rows(0), l2 = lines.Rows(1)
                ' Tea: 2 x 100 = 200 holds 12%, so 200 / 1.12 = 178.57 taxable and 21.43 IGST, and
                ' the rate 100 / 1.12 = 89.29; TaxAmount and CGSTAmount stay 0.00.
                Assert.Equal({"19P1", "2.00", "89.29", "I", "0.00", "0.00", "12.00", "21.43", "178.57"}, l1.ItemArray.Take(9).Select(Function(v) v.ToString()).ToArray())
                ' Rice: 200 / 1.05 = 190.48 taxable, 200 - 190.48 = 9.52 IGST, with the rate equal
                ' to the line amount because the quantity is 1.
                Assert.Equal({"19P2", "1.00", "190.48", "I", "0.00", "0.00", "5.00", "9.52", "190.48"}, l2.ItemArray.Take(9).Select(Function(v) v.ToString()).ToArray())
                Assert.Equal(400D, CDec(l1("NetPayable")))
                ' The bill's IGST total is kept on each line: 21.43 + 9.52 = 30.95.
                Assert.Equal(30.95D, CDec(l1("TotalIGSTAmount")))
                Assert.Equal("Depot Nineteen", CStr(l1("PartyName")))
                Assert.Equal(19, CInt(l1("CourierId")))
                Dim billNo = CStr(l1("BillNo"))

                ' The pay row is found by BillNo and must carry the same SBillNo as the lines;
                ' with no other mode chosen the whole 400 goes to Cash.
                Dim pay = Db.Table("SELECT SBillNo,PayMode,Amount FROM TrnPayModeDetail WHERE BillNo=@p0", billNo)
                Assert.Equal(1, pay.Rows.Count)
                Assert.Equal(CStr(l1("SBillNo")), CStr(pay.Rows(0)("SBillNo")))
                Assert.Equal("Cash", CStr(pay.Rows(0)("PayMode")))
                Assert.Equal(400D, CDec(pay.Rows(0)("Amount")))

                Dim printed = PrintedText(shown)
                Assert.Contains(billNo, printed)
                Assert.Contains("Depot Nineteen", printed)
                Assert.Contains("Tea 19", printed)
                Assert.Contains("Rice 19", printed)
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' The wallet a party bill pays from (the depot's, type E, 500 set up) loses what it paid.
    Private Shared Sub PayFromWallet()
        ProgramDomain.Check(
            Sub()
                Masters()
                ' The depot's wallet gets 500 as a voucher credited to 19D1 with transaction key
                ' E; whatever the form shows is read as the starting balance rather than assumed
                ' to be 500.
                Db.Exec("INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,ActiveStatus,AccParentKey,AccTransKey) VALUES(1,3101,GETDATE(),'WR','RT','19D1',500,'setup 31','Y','W','E')")
                Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                Dim before = ProgramDomain.Ui(Function() Val(bill.LblWalletBal.Text))
                AddLine(bill, "19B1", 1)
                ProgramDomain.Ui(Sub()
                                     bill.CmbCourier.SelectedValue = 19
                                     ' A down and up pair is raised on the link, which is how its
                                     ' click is delivered to open the pay modes.
                                     Raise(bill.LnkLblPayMode, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                     Raise(bill.LnkLblPayMode, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                 End Sub)
                ProgramDomain.Ui(Sub()
                                     bill.ChkBxWallet.Checked = True
                                     bill.TxtWalletAmt.Text = "60"
                                 End Sub)
                ' The bill is 100, so 60 from the wallet leaves 40 in cash, and the wallet amount
                ' box must be visible once its box is ticked.
                Assert.Equal({"True", "40"}, ProgramDomain.Ui(Function() {CStr(bill.TxtWalletAmt.Visible), bill.TxtCashAmt.Text}))
                SaveAndClose(bill)
                ' The bill is opened afresh so the wallet label is read again from the saved data:
                ' 60 less than before.
                bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                Assert.Equal(before - 60, ProgramDomain.Ui(Function() Val(bill.LblWalletBal.Text)))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    Private Shared Sub RefuseOverStock()
        ProgramDomain.Check(
            Sub()
                Masters()
                Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                ProgramDomain.Ui(Sub() bill.CmbCourier.SelectedValue = 19)
                ' The bill count is taken before the refused line, so the later check proves that
                ' nothing was saved at all.
                Dim bills = CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData"))
                Dim before = ProgramDomain.Messages.Count
                ' Fifty of Rice is more than the ten put into stock by Masters, so the line is
                ' refused with exactly one message.
                AddLine(bill, "19B2", 50)
                Assert.StartsWith("Please Adjust Quantity For Product: ", ProgramDomain.Messages.Skip(before).Single())
                ' The grid's first data row stays empty, so the refused line was not added.
                Assert.Equal("", ProgramDomain.Ui(Function() bill.GridData.Cell(1, 1).Text))
                before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
                ' With no lines the bill total is zero, and save stops at the invoice amount
                ' message.
                Assert.Equal({"Please Check Invoice Amount."}, ProgramDomain.Messages.Skip(before).ToArray())
                Assert.Equal(bills, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData")))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' Typing in the name box lists the products holding the text (none for no match); Down
    ' enters the list and Enter takes the product into the entry line.
    Private Shared Sub FindByName()
        ProgramDomain.Check(
            Sub()
                Masters()
                Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                ' Click and the xdotool calls put real input on the box, so the form's own
                ' text-changed and key handlers run.
                CustomerBillTests.Click(bill.TxtProdName)
                Xdotool("type tea")
                ProgramDomain.Settle()
                Assert.True(ProgramDomain.Ui(Function() bill.LVItem.Visible))
                ' Lower-case "tea" finds "Tea 19", the name shown in the list's second column.
                Assert.Equal("Tea 19", ProgramDomain.Ui(Function() bill.LVItem.Items(0).SubItems(1).Text))
                Xdotool("type zz")
                ProgramDomain.Settle()
                ' "teazz" matches no product, so the list is hidden.
                Assert.False(ProgramDomain.Ui(Function() bill.LVItem.Visible))
                ' The user waits for the list to come back before going down into it.
                Xdotool("key BackSpace BackSpace")
                ProgramDomain.Settle()
                Assert.True(ProgramDomain.Ui(Function() bill.LVItem.Visible))
                Xdotool("key Down Return")
                ProgramDomain.Settle()
                ' Taking a product from the list fills its code and a starting quantity of 1.
                Assert.Equal({"19P1", "1"}, ProgramDomain.Ui(Function() {bill.TxtProdCode.Text, bill.TxtQty.Text}))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' F3 on a line puts its quantity (2) into the box; the 3 typed over it replaces it, not adds to it.
    Private Shared Sub EditLineQty()
        ProgramDomain.Check(
            Sub()
                Masters()
                Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
                PickParty(bill, "Depot Nineteen")
                AddLine(bill, "19B1", 2)
                ProgramDomain.Ui(Sub()
                                     ' Focusing a cell of row 1 selects the line that F3 then
                                     ' loads.
                                     bill.GridData.Cell(1, 2).SetFocus()
                                     Raise(bill.GridData, "OnKeyDown", New KeyEventArgs(Keys.F3))
                                 End Sub)
                Assert.Equal("2", ProgramDomain.Ui(Function() bill.TxtQty.Text))
                ProgramDomain.Ui(Sub()
                                     bill.TxtQty.Text = "3"
                                     bill.BtnAdd.PerformClick()
                                 End Sub)
                ' Column 13 holds the quantity; row 2 staying empty shows Add changed the line in
                ' place rather than appending another one.
                Assert.Equal({"19P1", "3", ""}, ProgramDomain.Ui(Function() {bill.GridData.Cell(1, 1).Text, bill.GridData.Cell(1, 13).Text, bill.GridData.Cell(2, 1).Text}))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' A party bill of one Tea 19 to the depot, its pay modes opened as a click on their link opens them.
    Private Shared Function BillAtPayMode() As FrmPartyBill
        ' This is a function, not a scenario, so it loads the masters itself for the two scenarios
        ' that start from it.
        Masters()
        Dim bill = CType(OpenFresh("FrmPartyBill"), FrmPartyBill)
        PickParty(bill, "Depot Nineteen")
        AddLine(bill, "19B1", 1)
        ProgramDomain.Ui(Sub()
                             bill.CmbCourier.SelectedValue = 19
                             Raise(bill.LnkLblPayMode, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                             Raise(bill.LnkLblPayMode, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                         End Sub)
        Return bill
    End Function

    ' A bank amount over the bill's 100 is warned of and cleared; the cheque's number (leading zeros)
    ' and date (not today) are saved as typed.
    Private Shared Sub PayByCheque()
        ProgramDomain.Check(
            Sub()
                Dim bill = BillAtPayMode()
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub()
                                     bill.ChkBxBank.Checked = True
                                     bill.TxtBankAmt.Text = "150"
                                 End Sub)
                ' 150 is more than the bill's 100, so one warning is raised, the bank amount is
                ' reset to 0 and cash takes the whole 100.
                Assert.StartsWith("Warning :-", ProgramDomain.Messages.Skip(before).Single())
                Assert.Equal({"0", "100"}, ProgramDomain.Ui(Function() {bill.TxtBankAmt.Text, bill.TxtCashAmt.Text}))
                ProgramDomain.Ui(Sub()
                                     bill.ChkBxBank.Checked = False
                                     bill.ChkBxChq.Checked = True
                                     ' The number is typed with leading zeros so the check below
                                     ' proves it is kept as text.
                                     bill.TxtChqNo.Text = "001234"
                                     bill.DTPChq.Value = New Date(2026, 1, 15)
                                     bill.TxtChqAmt.Text = "100"
                                 End Sub)
                SaveAndClose(bill)
                ' The newest bill of the depot is the one just saved, and the cheque's number and
                ' date are read from its row.
                Dim row = Db.Table("SELECT ChDDNo,ChDate FROM TrnBillData WHERE FCode='19D1' ORDER BY SBillNo DESC").Rows(0)
                Assert.Equal("001234", CStr(row("ChDDNo")))
                Assert.Equal(New Date(2026, 1, 15), CDate(row("ChDate")).Date)
            End Sub)
    End Sub

    Private Shared Sub EditPartyBill()
        ProgramDomain.Check(
            Sub()
                Masters()
                ' Stock is summed per product across its rows in the head office, ordered by
                ' ProdId, so index 0 is Tea and index 1 is Rice.
                Dim stock = Function() Db.Table("SELECT ProdId,SUM(Qty) FROM Im_CurrentStock WHERE FCode='WR' AND ProdId IN ('19P1','19P2') GROUP BY ProdId ORDER BY ProdId").Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(1))).ToArray()
                Dim stockBefore = stock()
                ' The bill to edit is saved first through the ordinary party bill form: one Tea,
                ' total 100.
                Dim saved = NewPartyBill(1)
                Dim billNo = CStr(saved("BillNo"))
                Dim bill = CType(OpenFresh("FrmEditablePartyBill"), FrmEditablePartyBill)
                ProgramDomain.Ui(Sub()
                                     bill.TxtSearchBillNo.Text = CStr(saved("UserSBillNo"))
                                     ' The bill is searched by its UserSBillNo, and the form shows
                                     ' the bill's BillNo in TxtBillNo.
                                     Raise(bill.TxtSearchBillNo, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 End Sub)
                Assert.Equal({"19D1", billNo, "100.00"}, ProgramDomain.Ui(Function() {bill.TxtPartyCode.Text, bill.TxtBillNo.Text, bill.TxtNetPayable.Text}))
                ' The second product picked by its name, with Down into the list and Enter
                ' on its row (the Tab the box sends for Down had moved the focus on to Courier).
                ProgramDomain.Ui(Sub()
                                     ' Usable is applied to the box before it is focused, which
                                     ' the plain bill form's PickParty does not need.
                                     Usable(bill.TxtProdName).Focus()
                                     bill.TxtProdName.Text = "Rice 19"
                                 End Sub)
                ' Down and Enter are both sent as real keys, so Enter reaches the list row that
                ' has the focus after the Tab.
                ProgramDomain.Ui(Sub() SendKeys.Send("{DOWN}"))
                ProgramDomain.Ui(Sub() SendKeys.Send("{ENTER}"))
                Assert.Equal("19P2", ProgramDomain.Ui(Function() bill.TxtProdCode.Text))
                ProgramDomain.Ui(Sub()
                                     Usable(bill.TxtQty).Text = "1"
                                     bill.BtnAdd.PerformClick()
                                 End Sub)
                Dim shown = Viewers()
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Answers.Enqueue("OK")
                ProgramDomain.Answers.Enqueue("Yes")
                ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
                ProgramDomain.Settle(1000)
                Assert.Equal({"Party Bill Generated Successfully.", "Do you want to Print Bill?"}, ProgramDomain.Messages.Skip(before).ToArray())

                ' The edit keeps the bill's number (UserBillNo) under an edit number of its own (BillNo).
                Dim lines = Db.Table("SELECT ProductId,Qty,Rate,IGSTAmount,NetAmount,NetPayable,FCode,BillNo FROM TrnEditBillData WHERE UserBillNo=@p0 ORDER BY ProductId", billNo)
                Assert.Equal(2, lines.Rows.Count)
                ' After the edit the bill is 100 + 200 = 300: Tea's 100 is 89.29 plus 10.71 IGST,
                ' and each line carries the new total 300.00.
                Assert.Equal({"19P1", "1.00", "89.29", "10.71", "89.29", "300.00", "19D1"}, lines.Rows(0).ItemArray.Take(7).Select(Function(v) v.ToString()).ToArray())
                Assert.Equal({"19P2", "1.00", "190.48", "9.52", "190.48", "300.00", "19D1"}, lines.Rows(1).ItemArray.Take(7).Select(Function(v) v.ToString()).ToArray())
                Dim editNo = CStr(lines.Rows(0)("BillNo"))
                ' The edit's payment is found by the edit's own number, not the original bill's,
                ' and holds the whole 300 in one row.
                Dim pay = Db.Table("SELECT PayMode,Amount FROM TrnEditPayModeDetail WHERE BillNo=@p0", editNo)
                Assert.Equal(1, pay.Rows.Count)
                Assert.Equal(300D, CDec(pay.Rows(0)("Amount")))
                ' The bill itself is left as it was saved.
                Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData WHERE BillNo=@p0", billNo)))
                ' The edit replaces the bill, so the stock has given out its lines once (1 + 1).
                Assert.Equal({stockBefore(0) - 1, stockBefore(1) - 1}, stock())

                Dim printed = PrintedText(shown)
                Assert.Contains(billNo, printed)
                Assert.Contains("Tea 19", printed)
                Assert.Contains("Rice 19", printed)
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' The card's number (4111) of a bill paid by card comes back into the card box, not the DD's.
    Private Shared Sub EditCardBill()
        ProgramDomain.Check(
            Sub()
                Dim bill = BillAtPayMode()
                ProgramDomain.Ui(Sub()
                                     ' Card is ticked with number 4111 for the full 100, so no
                                     ' other mode is left to pay.
                                     bill.ChkBxDrCrCard.Checked = True
                                     bill.TxtDrCrCardNo.Text = "4111"
                                     bill.TxtCrDrAmt.Text = "100"
                                 End Sub)
                SaveAndClose(bill)
                ' The card bill is reloaded through the edit form by its UserSBillNo, as in
                ' EditPartyBill.
                Dim saved = Db.Table("SELECT UserSBillNo FROM TrnBillData WHERE FCode='19D1' ORDER BY SBillNo DESC").Rows(0)
                Dim edit = CType(OpenFresh("FrmEditablePartyBill"), FrmEditablePartyBill)
                ProgramDomain.Ui(Sub()
                                     edit.TxtSearchBillNo.Text = CStr(saved("UserSBillNo"))
                                     Raise(edit.TxtSearchBillNo, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 End Sub)
                ' On reload the card box is ticked and holds 4111 while the DD number box shows 0.
                Assert.Equal({"True", "4111", "0"}, ProgramDomain.Ui(Function() {CStr(edit.ChkBxDrCrCard.Checked), edit.TxtDrCrCardNo.Text, edit.TxtDDNo.Text}))
                ProgramDomain.Ui(Sub() edit.Close())
            End Sub)
    End Sub

    ' Oil 19 (19P3) bought 2 gives one Soap 19 (19P4, offer DP 105 at 5%, discountable): offer 1902.
    ' The members' group (6) has 10% commission and 3.15 extra discount on the Soap, so it is billed
    ' at 105 - 10.50 - 3.15 = 91.35 with tax, 87.00 without.
    Private Shared Sub OfferLineDiscount()
        ProgramDomain.Check(
            Sub()
                ' Rows from an earlier run are deleted first, so the inserts below never meet a
                ' duplicate and the scenario can run again.
                Db.Exec("DELETE FROM M_ProductMaster WHERE ProdId IN ('19P3','19P4'); DELETE FROM M_BarcodeMaster WHERE ProdId IN ('19P3','19P4'); DELETE FROM M_TaxMaster WHERE ProdCode IN ('19P3','19P4'); DELETE FROM Im_CurrentStock WHERE ProdId IN ('19P3','19P4'); DELETE FROM M_NewOfferMaster WHERE UId=1902; DELETE FROM ChildProductRegistration WHERE UId=1902; DELETE FROM M_PartyDiscount WHERE GroupId=6; DELETE FROM M_ExtraDiscount WHERE ProdId='19P4'")
                Db.Exec("INSERT INTO M_CatMaster(CatId,CatName) SELECT 19,'Category 19' WHERE NOT EXISTS(SELECT 1 FROM M_CatMaster WHERE CatId=19)")
                ' Each array reads ProdId, name, batch (also used as barcode), MRP, DP, total tax
                ' %, half tax, and whether the product takes a discount; only the Soap does.
                For Each p In {New Object() {"19P3", "Oil 19", "19B3", 112D, 100D, 12D, 6D, "N"},
                               New Object() {"19P4", "Soap 19", "19B4", 120D, 105D, 5D, 2.5D, "Y"}}
                    Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,ActiveStatus,ItemType,ProductType,IsCardIssue,CalcKitRate,PinIssue,HSNCode,UOM,TaxType,MRP,DP,BV,CV,PV,RP,ProdCommssn,Discount,IsDiscount,VDiscount,FundPoint,BatchNo,IsExpired,IsVProd,CatId) " &
                            "VALUES(@p0,@p1,'Y','E','P','N','Y','N','0902','PCS','CS',@p3,@p4,0,0,0,0,0,0,@p6,0,0,@p2,'N','Y',19)", p(0), p(1), p(2), p(3), p(4), p(5), p(7))
                    Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,DP1,ActiveStatus,Val1,Val2,CV,RP) " &
                            "VALUES(@p0,@p1,@p1,'N','2026-01-01','2030-01-01',50,@p2,@p3,@p3,'Y',0,0,0,0)", p(0), p(2), p(3), p(4))
                    ' AValue is set to 0, and VatTax carries the total rate while STax and CSTTax
                    ' both carry the half.
                    Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ActiveStatus,STax,CSTTax,VatTax,ProdName,AValue) VALUES(@p0,1,'Y',@p1,@p1,@p2,@p3,0)", p(0), p(6), p(5), p(1))
                    Db.Exec("INSERT INTO Im_CurrentStock(FSessId,FCode,ProdId,BatchCode,Barcode,Qty,SType,ActiveStatus,ProdType) VALUES(1,'WR',@p0,@p1,@p1,10,'I','Y','P')", p(0), p(2))
                Next
                ' The offer runs from a day before to thirty days after the database's current
                ' date, so it is in force whenever the scenario runs; two Oil of batch 19B3 are
                ' its parent.
                Db.Exec("INSERT INTO M_NewOfferMaster(UId,OfferId,ProductOfferId,ActiveStatus,MngStock,OfferFor,CodeDtl,FromDate,ToDate,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent) VALUES(1902,2,1,'Y','N','A','',DATEADD(day,-1,GETDATE()),DATEADD(day,30,GETDATE()),'19P3','19B3',2,'S',1)")
                ' The child row gives one Soap of batch 19B4 at DP 105 with tax applied and a
                ' discount allowed, under the same UId 1902 as the offer.
                Db.Exec("INSERT INTO ChildProductRegistration(UId,OfferId,ProductOfferId,ActiveStatus,ParentProdId,ParentBatchNo,ParentProdQty,ParentType,MaxParent,SubProdId,SubBatchNo,SubBarcode,SubProdQty,TotalQty,TotalSubQty,Company,DP,BvApplied,TaxApplied,IsCardIssue,IsFlexible,IsSallable,IsDiscount,DiscPer,ProdType,Scheme) " &
                        "VALUES(1902,2,1,'Y','19P3','19B3',2,'S',1,'19P4','19B4','19B4',1,1,1,'F',105,'N','Y','N','N','Y','Y',0,'P','Free Soap')")
                ' Group 6 gets 10% commission and a fixed 3.15 extra discount on the Soap, which
                ' together give the 91.35 of the comment above.
                Db.Exec("INSERT INTO M_PartyDiscount(GroupId,Commission) VALUES(6,10); INSERT INTO M_ExtraDiscount(GroupId,ProdId,ExtraDiscount) VALUES(6,'19P4',3.15)")
                ' Masters runs after the new products are inserted so its reload of the master
                ' tables takes them in as well.
                Masters()
                Member()
                Dim bill = OpenDiscountBill("19M1")
                Try
                    AddLine(bill, "19B3", 2)
                    ' Rate, taxable amount, tax and total of the Soap's line.
                    Assert.Equal({"87.00|87.00|4.35|91.35"}, ProgramDomain.Ui(Function() Enumerable.Range(1, bill.GridData.Rows - 1).
                                     Where(Function(r) bill.GridData.Cell(r, 1).Text = "19P4").
                                     Select(Function(r) String.Join("|", {5, 25, 29, 30}.Select(Function(c) bill.GridData.Cell(r, c).Text))).ToArray()))
                Finally
                    ' The Finally block resets the voucher value and removes the group's
                    ' commission and the offer even when an assertion fails, so later scenarios do
                    ' not pick them up.
                    CloseDiscountBill(bill)
                    Db.Exec("DELETE FROM M_PartyDiscount WHERE GroupId=6; DELETE FROM M_NewOfferMaster WHERE UId=1902; DELETE FROM ChildProductRegistration WHERE UId=1902")
                End Try
            End Sub)
    End Sub

    ' A member (19M1, form 1901, state 1) with vouchers of 500, and a voucher worth 50 a bill as
    ' the configuration gives it at login.
    Private Shared Sub Member()
        ' The member and the 500 of vouchers are inserted once, with the count as the guard; the
        ' voucher row ties to the member by FormNo 1901.
        If CInt(Db.Scalar("SELECT COUNT(*) FROM MstDist WHERE IDNo='19M1'")) = 0 Then
            Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('19M1',1901,'Y','Member Nineteen','x','1','Lane 19','Mumbai','9819000002',0)")
            Db.Exec("INSERT INTO M_CouponSalesDetail(FSessId,SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,AType,UserId,DSessId,EntryType,EType) VALUES(1,1,1901,500,'19V','2026-01-01','WR','M','Vouchers 19','V',1,1,'C','C')")
        End If
    End Sub

    ''' <summary>A voucher worth 50 a bill (the configuration reloaded as at login), the discount bill
    ''' opened and the member's ID typed.</summary>
    Friend Shared Function OpenDiscountBill(member As String) As FrmDiscountBill
        ' The voucher value is written to the configuration and reloaded, because the form reads
        ' it from the loaded configuration, not from the table.
        Db.Exec("UPDATE Inv_M_ConfigMaster SET SingleVoucherValue=50")
        ProgramDomain.Ui(Sub() ModuleFun.Load_ConfigurationInfo())
        Dim bill = CType(OpenFresh("FrmDiscountBill"), FrmDiscountBill)
        ProgramDomain.Ui(Sub()
                             bill.TxtPartyCode.Text = member
                             ' LostFocus on the ID box loads the member's name and details into
                             ' the form.
                             Raise(bill.TxtPartyCode, "OnLostFocus", EventArgs.Empty)
                         End Sub)
        Return bill
    End Function

    ''' <summary>Closes the discount bill and sets the voucher value back to none.</summary>
    Friend Shared Sub CloseDiscountBill(bill As FrmDiscountBill)
        ProgramDomain.Ui(Sub() bill.Close())
        ' Setting the value back to 0 and reloading keeps a voucher value from carrying into other
        ' scenarios.
        Db.Exec("UPDATE Inv_M_ConfigMaster SET SingleVoucherValue=0")
        ProgramDomain.Ui(Sub() ModuleFun.Load_ConfigurationInfo())
    End Sub

    Private Shared Sub SaveDiscountBill()
        ProgramDomain.Check(
            Sub()
                Masters()
                Member()
                Dim bill = OpenDiscountBill("19M1")
                Try
                    AddLine(bill, "19B1", 2)
                    ProgramDomain.Ui(Sub() bill.ChkBxVoucher.Checked = True)
                    ' Ticked, the voucher's amount can be typed in.
                    Assert.True(ProgramDomain.Ui(Function() bill.TxtVoucherAmt.Enabled))
                    ' Ticking the voucher takes 50 off the 200 bill, leaving 150 in cash while the
                    ' net payable stays 200.
                    Assert.Equal({"Member Nineteen", "200", "50", "150"}, ProgramDomain.Ui(Function() {bill.TxtPartyName.Text, bill.TxtNetPayable.Text, bill.TxtVoucherAmt.Text, bill.TxtCashAmt.Text}))
                    ' A 10% cash discount on the cash part 150 is 15, taken off the whole 200 as the voucher's 50 is still owed.
                    ProgramDomain.Ui(Sub() bill.TxtCashDiscPer.Text = "10")
                    Assert.Equal({"15", "185"}, ProgramDomain.Ui(Function() {bill.TxtCashDiscAmt.Text, bill.TxtNetPayable.Text}))
                    ' The discount is cleared before saving, so the saved figures below are the
                    ' undiscounted 200.
                    ProgramDomain.Ui(Sub() bill.TxtCashDiscPer.Text = "0")
                    Assert.Equal("200", ProgramDomain.Ui(Function() bill.TxtNetPayable.Text))
                    ' The received amount equals the net payable, so nothing is owed back.
                    ProgramDomain.Ui(Sub() bill.TxtRecvAmt.Text = "200")
                    Dim shown = Viewers()
                    Dim before = ProgramDomain.Messages.Count
                    ProgramDomain.Answers.Enqueue("OK")
                    ProgramDomain.Answers.Enqueue("Yes")
                    ProgramDomain.Ui(Sub() bill.BtnSave.PerformClick())
                    ProgramDomain.Settle(1000)
                    Assert.Equal({"Bill Generated Successfully.", "Do you want to Print Bill?"}, ProgramDomain.Messages.Skip(before).ToArray())

                    Dim lines = Db.Table("SELECT ProductId,Qty,Rate,TaxAmount,NetPayable,FormNo,PartyName,BillNo FROM TrnBillData WHERE FCode='19M1'")
                    Assert.Equal(1, lines.Rows.Count)
                    ' Two Tea at 100 inside 12%: rate 89.29 and tax 21.43, as on the party bill,
                    ' with the member's FormNo 1901 and name stored on the line.
                    Assert.Equal({"19P1", "2.00", "89.29", "21.43", "200.00", "1901", "Member Nineteen"}, lines.Rows(0).ItemArray.Take(7).Select(Function(v) v.ToString()).ToArray())
                    Dim billNo = CStr(lines.Rows(0)("BillNo"))
                    Dim pay = Db.Table("SELECT PayMode,Amount FROM TrnPayModeDetail WHERE BillNo=@p0 ORDER BY PayMode DESC", billNo)
                    ' PayMode DESC puts Voucher before Cash; the 200 splits into a 50 voucher and
                    ' 150 cash.
                    Assert.Equal({"Voucher:50.00", "Cash:150.00"}, pay.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString() & ":" & r(1).ToString()).ToArray())
                    ' The voucher redeemed leaves the member's balance.
                    Assert.Equal(-50D, CDec(Db.Scalar("SELECT Amount FROM M_CouponSalesDetail WHERE FormNo=1901 AND AType='V' AND RefNo=@p0", billNo)))

                    Dim printed = PrintedText(shown)
                    Assert.Contains("Tea 19", printed)
                    Assert.Contains("Member Nineteen", printed)
                Finally
                    CloseDiscountBill(bill)
                End Try
            End Sub)
    End Sub
End Class
