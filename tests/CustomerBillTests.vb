' The customer bill (FrmCustomerBill) from the database menu to the saved rows and the
' printed bill. Setup rows carry codes of their own (18...). Boxes are typed into and
' buttons clicked only where a user can reach them (Usable).
Imports POS_VelraTec

''' <summary>
''' Each test opens FrmCustomerBill from the menu and checks the database rows and messages that
''' result; bill lines are found by party name, and each test uses a name and mobile number of its
''' own.
''' </summary>
Public Class CustomerBillTests

    <Fact>
    Public Sub A_bill_for_a_new_customer_saves_the_customer_and_its_lines()
        ProgramDomain.Pos.Run(AddressOf SaveNewCustomerBill)
    End Sub

    <Fact>
    Public Sub A_bill_with_no_line_is_refused()
        ProgramDomain.Pos.Run(AddressOf RefuseEmptyBill)
    End Sub

    <Fact>
    Public Sub The_saved_bill_prints_in_A4_and_POS_format()
        ProgramDomain.Pos.Run(AddressOf PrintSavedBill)
    End Sub

    <Fact>
    Public Sub A_cheque_part_keeps_its_date_and_an_overpayment_is_warned_of()
        ProgramDomain.Pos.Run(AddressOf PayPartByCheque)
    End Sub

    <Fact>
    Public Sub A_member_s_mobile_number_left_with_a_click_opens_the_distributor_bill()
        ProgramDomain.Pos.Run(AddressOf ClickPastMemberMobile)
    End Sub

    ' Two products of the head office (SoldBy WR, state 1), with batches, tax and stock, loaded
    ' into the program's master tables as it loads them at login.
    Private Shared Sub Products()
        ' Only the presence of 18P1 is checked, so the rows are inserted once per database; the
        ' Mdi() and Load_MasterTables() calls still run every time.
        If CInt(Db.Scalar("SELECT COUNT(*) FROM M_ProductMaster WHERE ProdId='18P1'")) = 0 Then
            ' Each array is ProdId, name, barcode, batch, MRP, DP, STax, CSTTax, VatTax. Note that
            ' the barcode (18B1) is what AddLine scans, while the batch is BT18A.
            For Each p In {New Object() {"18P1", "Soap 18", "18B1", "BT18A", 118D, 100D, 9D, 9D, 18D},
                           New Object() {"18P2", "Oil 18", "18B2", "BT18B", 224D, 212D, 6D, 6D, 12D}}
                Db.Exec("INSERT INTO M_ProductMaster(ProdId,ProductName,ActiveStatus,ItemType,ProductType,IsCardIssue,CalcKitRate,HSNCode,UOM,TaxType,MRP,DP,BV,CV,PV,RP,ProdCommssn,Discount,IsDiscount,VDiscount,FundPoint,BatchNo,IsExpired) " &
                        "VALUES(@p0,@p1,'Y','G','P','N','Y','3401','PCS','CS',@p2,@p3,0,0,0,0,0,0,'N',0,0,@p4,'N')", p(0), p(1), p(4), p(5), p(3))
                Db.Exec("INSERT INTO M_BarcodeMaster(ProdId,BatchNo,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,ActiveStatus,Val1,Val2,CV,RP) " &
                        "VALUES(@p0,@p1,@p2,'N','2026-01-01','2030-01-01',50,@p3,@p4,'Y',0,0,0,0)", p(0), p(3), p(2), p(4), p(5))
                ' The tax row is for state 1, which is the state SaveBill picks, so lines are
                ' taxed as CGST plus SGST and IGSTAmount stays 0.
                Db.Exec("INSERT INTO M_TaxMaster(ProdCode,StateCode,ActiveStatus,STax,CSTTax,VatTax,ProdName) VALUES(@p0,1,'Y',@p1,@p2,@p3,@p4)", p(0), p(6), p(7), p(8), p(1))
                ' Each product has 50 in stock under FCode WR.
                Db.Exec("INSERT INTO Im_CurrentStock(FSessId,FCode,ProdId,BatchCode,Barcode,Qty,SType,ActiveStatus,ProdType) VALUES(1,'WR',@p0,@p1,@p2,50,'I','Y','P')", p(0), p(3), p(2))
            Next
        End If
        Mdi()
        ProgramDomain.Ui(Sub() ModuleFun.Load_MasterTables())
    End Sub

    ''' <summary>Double-clicks the P/B box to B if it shows P, scans a barcode, takes the batch it finds, types the quantity and clicks Add.</summary>
    Private Shared Sub AddLine(bill As FrmCustomerBill, barcode As String, qty As Integer)
        ProgramDomain.Ui(Sub()
                             ' The double-click is raised only when the box does not already show
                             ' "B", so a box that already shows "B" is left as it is.
                             If Usable(bill.TxtSType).Text <> "B" Then Raise(bill.TxtSType, "OnDoubleClick", EventArgs.Empty)
                             Usable(bill.TxtBarcode).Text = barcode
                             ' Enter on the barcode box looks up the batch; the quantity and the
                             ' Add click follow in a separate call.
                             Raise(bill.TxtBarcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                         End Sub)
        ProgramDomain.Ui(Sub()
                             Usable(bill.TxtQty).Text = CStr(qty)
                             Usable(bill.BtnAdd).PerformClick()
                         End Sub)
    End Sub

    ''' <summary>A new customer with two lines, saved; the bill number of the saved bill.</summary>
    Private Shared Function SaveBill(bill As FrmCustomerBill, name As String, mobile As String, printAnswer As String, Optional soaps As Integer = 2, Optional pay As Action = Nothing) As String
        ProgramDomain.Ui(Sub()
                             Usable(bill.TxtPartyCode).Text = name
                             ' LostFocus is raised after each box is filled, as if the user tabbed
                             ' out of it.
                             Raise(bill.TxtPartyCode, "OnLostFocus", EventArgs.Empty)
                             Usable(bill.TxtContactNo).Text = mobile
                             Raise(bill.TxtContactNo, "OnLostFocus", EventArgs.Empty)
                             Usable(bill.TxtAddress).Text = "Street 18"
                             Usable(bill.CmbState).SelectedValue = 1
                             Raise(bill.CmbState, "OnLostFocus", EventArgs.Empty)
                         End Sub)
        AddLine(bill, "18B1", soaps)
        AddLine(bill, "18B2", 1)
        If pay IsNot Nothing Then pay()
        Dim before = ProgramDomain.Messages.Count
        ' Answers are queued in the order the dialogs appear: "OK" for the first prompt, then
        ' printAnswer for "Print Bill?".
        ProgramDomain.Answers.Enqueue("OK")
        ProgramDomain.Answers.Enqueue(printAnswer)
        ProgramDomain.Ui(Sub() Usable(bill.BtnSave).PerformClick())
        ProgramDomain.Settle(1000)
        Assert.Contains("Bill Generated Successfully.", ProgramDomain.Messages.Skip(before))
        ' MAX(BillNo) for the party name picks up this bill, because each caller uses a name of
        ' its own.
        Return CStr(Db.Scalar("SELECT MAX(BillNo) FROM TrnBillData WHERE PartyName=@p0", name))
    End Function

    Private Shared Sub SaveNewCustomerBill()
        ProgramDomain.Check(
            Sub()
                Products()
                ' This is the expected code of the new customer: one more than the highest CustID,
                ' or 100001 when the table is empty.
                Dim nextCode = CInt(Db.Scalar("SELECT ISNULL(MAX(CustID),100000)+1 FROM M_CustomerMaster"))
                Dim bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                Dim billNo = SaveBill(bill, "Cust 18 A", "9818000001", "No")

                Dim cust = Db.Table("SELECT CustID,CustName,ContactNo,CustAddress,CustStateCode,RegBy FROM M_CustomerMaster WHERE CustName='Cust 18 A'")
                Assert.Equal(1, cust.Rows.Count)
                Assert.Equal(nextCode, CInt(cust.Rows(0)("CustID")))
                Assert.Equal("9818000001", CStr(cust.Rows(0)("ContactNo")))
                Assert.Equal("Street 18", CStr(cust.Rows(0)("CustAddress")))
                Assert.Equal(1, CInt(cust.Rows(0)("CustStateCode")))

                ' On MRP: 2 x 118 at 9% + 9% and 1 x 224 at 6% + 6% (SGST and CGST inside the MRP).
                Dim lines = Db.Table("SELECT ProductId,Qty,Rate,Tax,TaxAmount,CGST,CGSTAmount,IGSTAmount,NetAmount,TaxType,FormNo,NetPayable,TotalTaxAmount,TotalCGSTAmount,SoldBy,BillType FROM TrnBillData WHERE BillNo=@p0 ORDER BY ProductId", billNo)
                Assert.Equal(2, lines.Rows.Count)
                Dim l1 = lines.Rows(0), l2 = lines.Rows(1)
                Assert.Equal("18P1", CStr(l1("ProductId")))
                Assert.Equal(2D, CDec(l1("Qty")))
                ' 118 MRP at 18% gives a rate of 100 (118 / 1.18); two soaps carry 36 of tax,
                ' split 18 TaxAmount and 18 CGSTAmount, on a NetAmount of 200.
                Assert.Equal(100D, CDec(l1("Rate")))
                Assert.Equal(18D, CDec(l1("TaxAmount")))
                Assert.Equal(18D, CDec(l1("CGSTAmount")))
                Assert.Equal(200D, CDec(l1("NetAmount")))
                Assert.Equal("CS", CStr(l1("TaxType")))
                Assert.Equal("18P2", CStr(l2("ProductId")))
                ' 224 at 12% gives a rate of 200 and a tax of 24, split 12 and 12.
                Assert.Equal(200D, CDec(l2("Rate")))
                Assert.Equal(12D, CDec(l2("TaxAmount")))
                Assert.Equal(12D, CDec(l2("CGSTAmount")))
                Assert.Equal(0D, CDec(l2("IGSTAmount")))
                ' FormNo holds the code of the customer that was just created.
                Assert.Equal(nextCode, CInt(l1("FormNo")))
                ' 2 x 118 + 224 = 460 NetPayable, and the CGST total is 18 + 12 = 30.
                Assert.Equal(460D, CDec(l1("NetPayable")))
                Assert.Equal(30D, CDec(l1("TotalCGSTAmount")))
                Assert.Equal("WR", CStr(l1("SoldBy")))

                Dim pay = Db.Table("SELECT Amount,BillAmt FROM TrnPayModeDetail WHERE BillNo=@p0", billNo)
                Assert.Equal(1, pay.Rows.Count)
                ' With no other pay mode chosen, the whole 460 is paid in a single row.
                Assert.Equal(460D, CDec(pay.Rows(0)("Amount")))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ' 100 of the 460 by a cheque dated ten days back; 500 typed first is more than the bill.
    Private Shared Sub PayPartByCheque()
        ProgramDomain.Check(
            Sub()
                Products()
                Dim bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                Dim chqDate = Date.Today.AddDays(-10)
                Dim billNo = SaveBill(bill, "Cust 18 E", "9818000005", "No", pay:=
                    Sub()
                        Dim before = ProgramDomain.Messages.Count
                        ProgramDomain.Ui(Sub()
                                             ' A left mouse down and up on the link label stand in
                                             ' for a click, which opens the pay-mode controls.
                                             Raise(bill.LnkLblPayMode, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                             Raise(bill.LnkLblPayMode, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                             Usable(bill.ChkBxChq).Checked = True
                                             ' 500 is more than the 460 bill, which gives the
                                             ' "Warning :-" message.
                                             Usable(bill.TxtChqAmt).Text = "500"
                                         End Sub)
                        ProgramDomain.Settle(500)
                        Assert.Contains(ProgramDomain.Messages.Skip(before), Function(m) m.StartsWith("Warning :-"))
                        ProgramDomain.Ui(Sub()
                                             Usable(bill.TxtChqAmt).Text = "100"
                                             Usable(bill.TxtChqNo).Text = "181818"
                                             Usable(bill.DTPChq).Value = chqDate
                                         End Sub)
                    End Sub)
                Dim line = Db.Table("SELECT ChDate,ChAmt,ReceiverName FROM TrnBillData WHERE BillNo=@p0", billNo).Rows(0)
                ' Only the date part is compared, because ChDate may carry a time.
                Assert.Equal(chqDate, CDate(line("ChDate")).Date)
                Assert.Equal(100D, CDec(line("ChAmt")))
                Assert.Equal("Cust 18 E", CStr(line("ReceiverName")))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    Private Shared Sub RefuseEmptyBill()
        ProgramDomain.Check(
            Sub()
                Dim bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                ' Counts are taken before the save so that the test can show that neither a bill
                ' nor a customer was added.
                Dim bills = CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData"))
                Dim custs = CInt(Db.Scalar("SELECT COUNT(*) FROM M_CustomerMaster"))
                ProgramDomain.Ui(Sub()
                                     Usable(bill.TxtPartyCode).Text = "Cust 18 B"
                                     Raise(bill.TxtPartyCode, "OnLostFocus", EventArgs.Empty)
                                     Usable(bill.TxtContactNo).Text = "9818000002"
                                 End Sub)
                Dim before = ProgramDomain.Messages.Count
                ProgramDomain.Ui(Sub() Usable(bill.BtnSave).PerformClick())
                ProgramDomain.Settle(500)
                ' The refusal is the only message the save produces.
                Assert.Equal({"Please Check Invoice Amount."}, ProgramDomain.Messages.Skip(before).ToArray())
                Assert.Equal(bills, CInt(Db.Scalar("SELECT COUNT(*) FROM TrnBillData")))
                Assert.Equal(custs, CInt(Db.Scalar("SELECT COUNT(*) FROM M_CustomerMaster")))
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    ''' <summary>Clicks c through the window system (xdotool), as the user's mouse does.</summary>
    Friend Shared Sub Click(c As Control)
        ' Point (5, 5) inside the control is turned into screen coordinates, and xdotool moves the
        ' mouse there and clicks button 1.
        Dim at = ProgramDomain.Ui(Function() Usable(c).PointToScreen(New Drawing.Point(5, 5)))
        Xdotool("mousemove " & at.X & " " & at.Y & " click 1")
        ProgramDomain.Settle(1000)
    End Sub

    ' The click moves the focus before the clicked box handles it, and the Yes closes the bill.
    Private Shared Sub ClickPastMemberMobile()
        ProgramDomain.Check(
            Sub()
                ' The member is deleted before it is inserted, so each run starts from the same
                ' row.
                Db.Exec("DELETE FROM MstDist WHERE IDNo='38M1'")
                Db.Exec("INSERT INTO MstDist(IDNo,FormNo,ActiveStatus,MemName,Passwd,StateId,Address1,City,MobileNo,KitId) VALUES('38M1',3801,'Y','Member 38','x','1','Lane 38','Mumbai','9838000001',0)")
                Dim main = Mdi()
                Dim bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                Click(bill.ChkBxBillOnDp)
                Click(bill.TxtContactNo)
                ' The member's mobile number is typed into the contact box through the window
                ' system.
                Xdotool("type 9838000001")
                ' The "Yes" is queued before the focus leaves the box, because the question is
                ' asked when the mouse clicks the address box.
                ProgramDomain.Answers.Enqueue("Yes")
                Click(bill.TxtAddress)
                ' Answering Yes closed the customer bill and left one FrmRepurchaseBill open for
                ' 38M1.
                Assert.True(bill.IsDisposed)
                Dim dist = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmRepurchaseBill)().Single())
                Assert.Equal("38M1", ProgramDomain.Ui(Function() dist.TxtPartyCode.Text))
                ProgramDomain.Ui(Sub() dist.Close())
                ' BILL ON DP outlives its bill (CustBill_BillingOnMRP): ticked and unticked again, the bills after bill on MRP.
                bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                ' Two clicks tick and untick BILL ON DP, so the form is closed with it off.
                Click(bill.ChkBxBillOnDp) : Click(bill.ChkBxBillOnDp)
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub

    Private Shared Sub PrintSavedBill()
        ProgramDomain.Check(
            Sub()
                Products()
                Dim main = Mdi()
                Dim bill = CType(OpenFromMenu("FrmCustomerBill"), FrmCustomerBill)
                ' Only the save's "Print Bill?" opens the print panel, and printing closes it: a bill for each
                ' layout, the POS slip's with one soap (9% CGST 9 in place of 18) after the A4 bill's print.
                For Each pos In {False, True}
                    Dim name = If(pos, "Cust 18 D", "Cust 18 C")
                    Dim billNo = SaveBill(bill, name, If(pos, "9818000004", "9818000003"), "Yes", If(pos, 1, 2))
                    ' The viewers open before printing are noted so that Except finds the one that
                    ' printing opens.
                    Dim viewers = ProgramDomain.Ui(Function() main.MdiChildren.OfType(Of FrmReportViewer)().ToList())
                    ProgramDomain.Ui(Sub()
                                         Usable(If(pos, bill.RbPOSBill, bill.RbA4Bill)).Checked = True
                                         Usable(bill.BtnPrint).PerformClick()
                                     End Sub)
                    ProgramDomain.Settle(1000)
                    Dim viewer = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmReportViewer)().Except(viewers).Last())
                    Dim report = CType(ProgramDomain.Ui(Function() viewer.ReportViewer.ReportSource), CrystalDecisions.CrystalReports.Engine.ReportDocument)
                    ' The report as the stand-in shows it: its parameters, then the rows it was given.
                    Dim file = IO.Path.GetTempFileName()
                    ' The report is exported to a temporary file, read back as text and deleted.
                    report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, file)
                    Dim text = IO.File.ReadAllText(file)
                    IO.File.Delete(file)
                    Assert.IsType(If(pos, GetType(RptPOSBill_GST_TI), GetType(Rpt_GSTTaxInvoice)), report)
                    Assert.Contains(If(pos, "MemName = " & name, "PayMode_Str = Cash              : 460.00"), text)
                    ' The A4 layout shows oil 12 + soap 18 = 30; the POS layout shows oil 12 + one
                    ' soap 9 = 21.
                    Dim gst = If(pos, "  12  9  21", "  12  18  30")
                    Assert.Contains("CGSTAmt_Str = CGST Amt." & gst, text)
                    Assert.Contains("SGSTAmt_Str = SGST Amt." & gst, text)
                    ' Totals: 224 + 2 x 118 = 460 on the A4 bill, and 224 + 118 = 342 on the POS
                    ' slip.
                    Assert.Contains(If(pos, "TotalAmt_Str = Total Amt  224  118  342", "TotalAmt_Str = Total Amt  224  236  460"), text)
                    Assert.Contains(billNo, text)
                    Assert.Contains("Soap 18", text)
                    Assert.Contains("Oil 18", text)
                    ProgramDomain.Ui(Sub() viewer.Close())
                Next
                ProgramDomain.Ui(Sub() bill.Close())
            End Sub)
    End Sub
End Class
