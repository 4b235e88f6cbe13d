Imports System.Data.SqlClient

Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>The returned bill's date, kept as OrderDate with the bill number as OrderNo.</summary>
    Dim InvDate_ As Object = DBNull.Value
    ''' <summary>
    ''' Set by Save_Record before any insert. The same number goes into each detail, stock and main
    ''' row of one return, and it is passed to the print.
    ''' </summary>
    Dim SReturnNo As String

    ''' <summary>
    ''' Item grid: the columns the helpers write (ClmNo* constants). Column 8 keeps the billed
    ''' quantity, which the returned quantity (column 7) may not exceed; column 13 the tax type.
    ''' </summary>
    Private Sub LoadGridProperty()
        With DtInward
            ' There are 24 columns, 0 to 23. Row 0 holds the headers and row 1 is the single empty
            ' entry row.
            .Cols = 24
            .Rows = 2
            .Cell(0, 1).Text = "BarCode"
            .Cell(0, ClmNoProdNm_).Text = "Product Name"
            .Cell(0, ClmNoBatchNo_).Text = "Batch No."
            .Cell(0, ClmNoProdId_).Text = "Product Code"
            .Cell(0, ClmNoMRP_).Text = "MRP"
            .Cell(0, ClmNoRate_).Text = "Rate"
            .Cell(0, ClmNoQty_).Text = "Return Qty"
            .Cell(0, 8).Text = "Bill Qty"
            .Cell(0, 9).Text = "Tax(%)"
            .Cell(0, 10).Text = "Amount"
            .Cell(0, 11).Text = "Tax Amount"
            .Cell(0, 12).Text = "Total Amount"
            .Cell(0, 13).Text = "Tax Type"
            .Cell(0, ClmNoBV_).Text = "BV"
            .Cell(0, ClmNoBVValue_).Text = "BV Value"
            .Cell(0, ClmNoRP_).Text = "RP"
            .Cell(0, ClmNoRPValue_).Text = "RP Value"
            .Cell(0, ClmNoIsKit_).Text = "Is_Kit"
            .Cell(0, ClmNoProdType_).Text = "Prod.Type"
            .Cell(0, ClmNoDP_).Text = "DP"
            .Cell(0, ClmNoROn_).Text = "R.On"
            .Cell(0, ClmNoOffer_).Text = "OfferUID"
            ' Columns 13 to 23 are hidden. They carry the tax type and the helper values that are
            ' saved but not edited. The batch column is hidden separately at the next step.
            For C As Integer = 13 To 23
                .Column(C).Width = 0
            Next
            .Column(ClmNoBatchNo_).Width = 0
            .Column(ClmNoProdNm_).Width = 200
            ' Of columns 1 to 12, only the return quantity stays editable, so rate, tax and
            ' amounts always come from the bill or from CalculateAmount.
            For C As Integer = 1 To 12
                If C <> ClmNoQty_ Then .Column(C).Locked = True
            Next
        End With
    End Sub

    ''' <summary>P: a party of the ledger (its combo); D: a distributor by ID No.</summary>
    Private Sub Set_PartyType()
        ' A missing selection converts to an empty string and so falls into distributor mode.
        Dim IsParty As Boolean = Trim(Convert.ToString(CmbPartyType.SelectedValue)) = "P"
        cmbParty.Enabled = IsParty
        TxtIDNo.Enabled = Not IsParty
        ' The party list is loaded only the first time P is chosen and is reused after that.
        If IsParty And cmbParty.DataSource Is Nothing Then
            Fill_ConditionalCombo("Select PartyName,PartyCode from M_LedgerMaster Where ActiveStatus='Y' And GroupId Not In(5,6) Order By PartyName", "PartyName", "PartyCode", "LoadParty", cmbParty, False, "", "", "-- No Party Found --", DsnName, UserName, Passw)
        End If
    End Sub

    ''' <summary>
    ''' Loads the lines of the party's bill by its invoice number (UserBillNo), the whole billed
    ''' quantity offered as returned.
    ''' </summary>
    Private Sub Get_BillDetail(ByVal InvNo_ As String)
        ' The grid and the bill date are reset first. A blank number, a failed query or an unknown
        ' invoice therefore leaves an empty grid and a DBNull date, which Save_Record would store
        ' as OrderDate.
        Clear_GridRows(DtInward, 1, False)
        InvDate_ = DBNull.Value
        If Trim(InvNo_) = "" Then Exit Sub
        Dim Ds As New DataSet
        Try
            ' Lines are matched on the seller, the party code in txtPartyCode and the invoice
            ' number, so the party must be set before the invoice is looked up.
            Sql = "SELECT BillDate,ProductId,ProductName,BatchNo,Barcode,Qty,MRP,DP,Rate,Tax,TaxType,BV,RP,IsKit,ProdType,OfferUID FROM TrnBillDetails WHERE SoldBy=@SoldBy AND FCode=@FCode AND UserBillNo=@InvNo ORDER BY BillId"
            Dim Cmd As New SqlCommand(Sql, Cnn)
            Cmd.Parameters.AddWithValue("@SoldBy", Trim(SoldBy))
            Cmd.Parameters.AddWithValue("@FCode", Trim(txtPartyCode.Text))
            Cmd.Parameters.AddWithValue("@InvNo", Trim(InvNo_))
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Dim Adp As New SqlDataAdapter(Cmd)
            Adp.Fill(Ds, "BillDtl")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Ds.Tables("BillDtl").Rows.Count = 0 Then
            MsgBox("Invoice Not Found For This Party!!!", MsgBoxStyle.Critical, "Invalid Invoice No.")
            Exit Sub
        End If
        ' The bill date is read from the first returned row only.
        InvDate_ = Ds.Tables("BillDtl").Rows(0)("BillDate")
        ' One grid row per bill line, plus row 0 for the headers.
        DtInward.Rows = Ds.Tables("BillDtl").Rows.Count + 1
        Dim R As Integer = 0
        For Each Dr As DataRow In Ds.Tables("BillDtl").Rows
            R += 1
            DtInward.Cell(R, 1).Text = Dr("Barcode") & ""
            DtInward.Cell(R, ClmNoProdNm_).Text = Dr("ProductName") & ""
            DtInward.Cell(R, ClmNoBatchNo_).Text = Dr("BatchNo") & ""
            DtInward.Cell(R, ClmNoProdId_).Text = Trim(Dr("ProductId") & "")
            DtInward.Cell(R, ClmNoMRP_).Text = Val(Dr("MRP") & "")
            DtInward.Cell(R, ClmNoRate_).Text = Val(Dr("Rate") & "")
            ' The return quantity starts at the full billed quantity. Column 8 keeps the billed
            ' figure as the ceiling that Check_IsValidateForSave enforces.
            DtInward.Cell(R, ClmNoQty_).Text = Val(Dr("Qty") & "")
            DtInward.Cell(R, 8).Text = Val(Dr("Qty") & "")
            DtInward.Cell(R, 9).Text = Val(Dr("Tax") & "")
            DtInward.Cell(R, 13).Text = Dr("TaxType") & ""
            DtInward.Cell(R, ClmNoBV_).Text = Val(Dr("BV") & "")
            DtInward.Cell(R, ClmNoRP_).Text = Val(Dr("RP") & "")
            DtInward.Cell(R, ClmNoIsKit_).Text = Dr("IsKit") & ""
            DtInward.Cell(R, ClmNoProdType_).Text = Dr("ProdType") & ""
            DtInward.Cell(R, ClmNoDP_).Text = Val(Dr("DP") & "")
            DtInward.Cell(R, ClmNoOffer_).Text = Val(Dr("OfferUID") & "")
        Next
        CalculateAmount()
    End Sub

    ''' <summary>Each line's amount, tax and total from its returned quantity, and the form's totals.</summary>
    Private Sub CalculateAmount()
        Dim TotAmt, TotTax_, TotQty, TotBV, TotRP As Double
        ' Rows start at 1 to skip the header. Empty rows read as 0 and add nothing.
        For R As Integer = 1 To DtInward.Rows - 1
            Dim Qty As Double = DtInward.Cell(R, ClmNoQty_).DoubleValue
            ' Amount and tax are each rounded to 2 places before summing. For example, quantity 3
            ' at rate 12.50 gives 37.50, and 5% tax gives 1.875, which rounds to 1.88, for a line
            ' total of 39.38.
            Dim Amt As Double = Math.Round(Qty * DtInward.Cell(R, ClmNoRate_).DoubleValue, 2)
            Dim TaxAmt As Double = Math.Round(Amt * DtInward.Cell(R, 9).DoubleValue / 100, 2)
            DtInward.Cell(R, 10).Text = Format(Amt, "0.00")
            DtInward.Cell(R, 11).Text = Format(TaxAmt, "0.00")
            DtInward.Cell(R, 12).Text = Format(Amt + TaxAmt, "0.00")
            DtInward.Cell(R, ClmNoBVValue_).Text = Qty * DtInward.Cell(R, ClmNoBV_).DoubleValue
            DtInward.Cell(R, ClmNoRPValue_).Text = Qty * DtInward.Cell(R, ClmNoRP_).DoubleValue
            TotAmt += Amt : TotTax_ += TaxAmt : TotQty += Qty
            ' The BV and RP totals are read back from the cells just written, not from the
            ' products computed above.
            TotBV += DtInward.Cell(R, ClmNoBVValue_).DoubleValue
            TotRP += DtInward.Cell(R, ClmNoRPValue_).DoubleValue
        Next
        txtTotalAmt.Text = Format(TotAmt, "0.00")
        txtTax.Text = Format(TotTax_, "0.00")
        ' Payable is the grand total rounded to a whole number, and the round-off is payable minus
        ' that total. For 39.38, payable is 39.00 and round-off is -0.38. Math.Round rounds halves
        ' to even, so 100.50 becomes 100.00.
        txtPayable.Text = Format(Math.Round(TotAmt + TotTax_, 0), "0.00")
        txtRndOff.Text = Format(Math.Round(TotAmt + TotTax_, 0) - (TotAmt + TotTax_), "0.00")
        TxtTotalQty.Text = TotQty
        TxtTotalBV.Text = TotBV
        TxtTotalRP.Text = TotRP
    End Sub

    ''' <summary>
    ''' Checks, in order: a party code is present, no row returns more than it billed, and the total
    ''' return quantity is above zero. The total comes from TxtTotalQty, so CalculateAmount must
    ''' have run after the last quantity edit.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean
        If Trim(txtPartyCode.Text) = "" Then
            MsgBox("Please Select Party.", MsgBoxStyle.Critical, "..Blank!!")
            Return False
        End If
        For R As Integer = 1 To DtInward.Rows - 1
            If DtInward.Cell(R, ClmNoQty_).DoubleValue > DtInward.Cell(R, 8).DoubleValue Then
                MsgBox("Return Qty Can Not Be More Than Bill Qty!!!", MsgBoxStyle.Critical, "Please Check!!!")
                Return False
            End If
        Next
        If Val(TxtTotalQty.Text) <= 0 Then
            MsgBox("Please Enter Return Qty.", MsgBoxStyle.Critical, "..Blank!!")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The return (main row, one detail row per returned line) and its stock rows, which put the
    ''' returned quantity back into the seller's stock, in one transaction; then the print prompt.
    ''' </summary>
    Private Sub Save_Record()
        ' The next return serial for this seller and session is taken before the transaction
        ' opens. SReturnNo is built from a prefix, the seller, the year prefix and this serial.
        Dim SrNo_ As Long = GenerateMaxCode(Tbl_TrnSalesReturnMain, "SRNo", 1, "EntryBy", Trim(SoldBy), True, "FSessId", Val(FSessId))
        SReturnNo = Prfx_SReturn & "/" & Trim(SoldBy) & "/" & Trim(Disp_FYPrefix) & Add_Zero_Before_MaxSNo(SrNo_)
        ' Detail IDs start from the table's next SRId and go up by one for each row actually
        ' inserted.
        Dim SRId_ As Long = GenerateMaxCode(Tbl_TrnSalesReturnDetail, "SRId", 1)
        ' Type P names the party from the ledger combo; any other type uses the name typed in
        ' TxtName.
        Dim PartyNm As String = IIf(Trim(CmbPartyType.SelectedValue & "") = "P", cmbParty.Text, TxtName.Text)
        Dim Trn As SqlTransaction = Nothing
        Try
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            ' Every insert below uses this one transaction, and nothing is committed until the
            ' main row has also been written.
            Trn = Cnn.BeginTransaction()
            For R As Integer = 1 To DtInward.Rows - 1
                ' Rows with zero or negative quantity get neither a detail row nor a stock row,
                ' and they do not advance SRId.
                If DtInward.Cell(R, ClmNoQty_).DoubleValue <= 0 Then Continue For
                Run_Cmd("INSERT INTO TrnSalesReturnDetail(SReturnNo,FSessId,SRId,ProdId,ProductName,ReturnQty,Rate,Amount,Tax,TaxAmount,TaxType,BV,BVValue,RPValue,IsKit,ProdType) " & _
                        "VALUES(@No,@FSessId,@SRId,@ProdId,@ProdNm,@Qty,@Rate,@Amount,@Tax,@TaxAmt,@TaxType,@BV,@BVValue,@RPValue,@IsKit,@ProdType)", Trn, _
                        "@No", SReturnNo, "@FSessId", Val(FSessId), "@SRId", SRId_, "@ProdId", Trim(DtInward.Cell(R, ClmNoProdId_).Text), "@ProdNm", Trim(DtInward.Cell(R, ClmNoProdNm_).Text), _
                        "@Qty", DtInward.Cell(R, ClmNoQty_).DoubleValue, "@Rate", DtInward.Cell(R, ClmNoRate_).DoubleValue, "@Amount", DtInward.Cell(R, 10).DoubleValue, _
                        "@Tax", DtInward.Cell(R, 9).DoubleValue, "@TaxAmt", DtInward.Cell(R, 11).DoubleValue, "@TaxType", Trim(DtInward.Cell(R, 13).Text), _
                        "@BV", DtInward.Cell(R, ClmNoBV_).DoubleValue, "@BVValue", DtInward.Cell(R, ClmNoBVValue_).DoubleValue, "@RPValue", DtInward.Cell(R, ClmNoRPValue_).DoubleValue, _
                        "@IsKit", Trim(DtInward.Cell(R, ClmNoIsKit_).Text), "@ProdType", Trim(DtInward.Cell(R, ClmNoProdType_).Text))
                SRId_ += 1
                ' Each returned line also adds an incoming ('I') stock row of bill type SR for the
                ' seller. The party is stored as both supplier and StockFor.
                Run_Cmd("INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType) " & _
                        "VALUES(@FSessId,@Party,@No,@Date,@SoldBy,@ProdId,@Batch,@Barcode,@Qty,'I','SR',@SoldBy,@Party,@UserId,'v25.01.001',@Remarks,'Y','SR',@ProdType)", Trn, _
                        "@FSessId", Val(FSessId), "@Party", Trim(txtPartyCode.Text), "@No", SReturnNo, "@Date", dtpBillDate.Value.Date, "@SoldBy", Trim(SoldBy), _
                        "@ProdId", Trim(DtInward.Cell(R, ClmNoProdId_).Text), "@Batch", Trim(DtInward.Cell(R, ClmNoBatchNo_).Text), "@Barcode", Trim(DtInward.Cell(R, 1).Text), _
                        "@Qty", DtInward.Cell(R, ClmNoQty_).DoubleValue, "@UserId", Val(UserId), "@Remarks", Trim(txtRemarks.Text), "@ProdType", Trim(DtInward.Cell(R, ClmNoProdType_).Text))
            Next
            ' The main row is written after its details. It records the invoice number and the
            ' bill date that Get_BillDetail captured.
            Run_Cmd("INSERT INTO TrnSalesReturnMain(SReturnNo,SRNo,FSessId,ReturnDate,RType,ReturnBy,ReturnByName,OrderNo,OrderDate,Reason,Remarks,EntryBy) " & _
                    "VALUES(@No,@SRNo,@FSessId,@Date,@RType,@Party,@PartyNm,@InvNo,@InvDate,@Reason,@Remarks,@SoldBy)", Trn, _
                    "@No", SReturnNo, "@SRNo", SrNo_, "@FSessId", Val(FSessId), "@Date", dtpBillDate.Value.Date, "@RType", Trim(CmbPartyType.SelectedValue & ""), _
                    "@Party", Trim(txtPartyCode.Text), "@PartyNm", Trim(PartyNm), "@InvNo", Trim(TxtInvNo.Text), "@InvDate", InvDate_, _
                    "@Reason", Trim(CmbReason.Text), "@Remarks", Trim(txtRemarks.Text), "@SoldBy", Trim(SoldBy))
            Trn.Commit()
        Catch ex As Exception
            ' A rollback removes every detail, stock and main row written so far. The message then
            ' shows the error, and the grid keeps its contents so the save can be retried.
            If Trn IsNot Nothing Then Trn.Rollback()
            MsgBox(ex.Message)
            MsgBox("Sales Return Not Saved.", MsgBoxStyle.Critical, "Not Generated!!!")
            Exit Sub
        End Try
        ' This point is reached only after a commit. A print failure below is reported but does
        ' not undo the saved return.
        MsgBox("Sales Return has been generated Successfully & Return No.: " & SReturnNo, MsgBoxStyle.Information, "Ganerated!!!")
        If MsgBox("Do you want to Print Sales Return?", MsgBoxStyle.YesNo, "Print Sales Return!!!") = MsgBoxResult.Yes Then
            Try
                Call Print_SaleReturn(SReturnNo, 0)
            Catch exx As Exception
                MsgBox(exx.Message)
                MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")
            End Try
        End If
        TxtInvNo.Text = ""
        txtRemarks.Text = ""
        ' Passing an empty invoice clears the grid and the bill date. CalculateAmount then sets
        ' every total back to zero.
        Get_BillDetail("")
        CalculateAmount()
    End Sub

    ''' <summary>
    ''' Takes its parameters as name, value pairs in order, so it needs an even count. It runs on
    ''' the form's Cnn, which must be the connection Trn was begun on, and returns the number of
    ''' rows affected.
    ''' </summary>
    Private Function Run_Cmd(ByVal Sql_ As String, ByVal Trn As SqlTransaction, ByVal ParamArray NmVal() As Object) As Integer
        Dim Cmd As New SqlCommand(Sql_, Cnn, Trn)
        For I As Integer = 0 To UBound(NmVal) Step 2
            Cmd.Parameters.AddWithValue(NmVal(I), NmVal(I + 1))
        Next
        Return Cmd.ExecuteNonQuery()
    End Function

End Class
