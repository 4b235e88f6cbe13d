' Prints a customer or distributor bill through the order billing report, or hands invoice types V
' and S to Print_GST_Invoice instead. Print_Order_Bill builds one UNION ALL query that holds three
' copies of the bill lines and fetches it. It then works out the seller heading from the party
' master or the login globals and collects bank and narration text from Get_PayModeDetail. Both
' sets of values go to Print_DSReport as positional name and value lists. For purchase bills, the
' company globals are blanked for the print and put back before each return that follows the
' invoice-type check.
Partial Module ModuleFun

    Public Sub Print_Order_Bill(ByVal BillNo_ As String, Optional ByVal IsPurchaseBill As Boolean = False, Optional ByVal PrintFSessId As Integer = 0)
        Dim BillType_ As String
        BillType_ = Get_InvoiceType(BillNo_, False)

        ' Invoice types V and S go to Print_GST_Invoice, and every other type, including an empty
        ' one, falls through to the order bill format.
        If Trim(UCase(BillType_)) = "V" Or Trim(UCase(BillType_)) = "S" Then
            Print_GST_Invoice(BillNo_, False)
            Exit Sub
        End If

        Dim TaxDtl As String
        Dim OrgName As String, OrgFullAdd As String
        Dim OrgTinNo As String, OrgGSTIN As String, OrgStateName As String
        Dim GrName As String
        Dim BillType As String
        Dim No As Short
        Dim ShowCopyType As String
        Dim BillDtl() As DataRow
        Dim ScratchNo_ As String
        Dim RegOffAdd_ As String
        Dim CustTINNo_ As String
        Dim InvoiceType As String
        Dim TaxType As String
        Dim PayModeBank_Clm As String
        Dim PayModeClm As String
        Dim ChDdNo_Clm As String
        Dim ChDate_Clm As String
        Dim ChAmt_Clm As String
        ' Single quotes are doubled because the bill number is pasted into SQL literals below; for
        ' example O'1 becomes O''1.
        Dim BillNoSql_ As String = Replace(BillNo_, "'", "''")

        Cursor.Current = Cursors.WaitCursor

        ' A zero or negative session id means the current FSessId is used, so the query filters
        ' a.FSessId on that session.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)

        Dim Ds As DataSet
        Ds = New DataSet

        Dim Rpt_OrderBillingFormat_ As Object
        Rpt_OrderBillingFormat_ = New Object()

        Rpt_OrderBillingFormat_ = New Rpt_OrderBillingFormat

        InvoiceType = "RETAIL INVOICE"
        ' Fixed customer TIN sent to the report's CustTINNo field.
        CustTINNo_ = "00000000000"
        RegOffAdd_ = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd
        BillType = ""
        TaxType = ""

        PayModeBank_Clm = "a.BankName"
        PayModeClm = "a.PayMode"
        ChDdNo_Clm = "a.ChDdNo"
        ChDate_Clm = "a.ChDate"
        ChAmt_Clm = "a.ChAmt"

        ' The company name, address, TIN, CIN and state globals are saved and cleared so the
        ' report prints without the company details. They must be restored before leaving, which
        ' both the not-found branch and the end of the method do.
        If IsPurchaseBill = True Then
            OrgName = CompName : OrgFullAdd = CompAdd : OrgTinNo = SoldBy_TINNo : OrgGSTIN = SoldBy_CINNo : OrgStateName = SoldBy_StateName
            CompName = "" : CompAdd = "" : SoldBy_TINNo = "" : SoldBy_CINNo = "" : SoldBy_StateName = ""
        End If

        ' The bill type picks the query shape below: W reads dispatch lines, and R, D and G read
        ' bill main and detail rows. Any other type leaves Sql empty.
        BillType = Get_BillType(Trim(BillNo_), False)

        ' Delivery address expression: the stored shipping address unless it is blank or '0',
        ' otherwise built from the member's address, city, pin code, district and state, with
        ' IsNull guarding each part. Only the W query uses it.
        ScratchNo_ = "Case When (c.ShippingAddress='' Or c.ShippingAddress='0') Then IsNull(c.Address1,'')+', City: '+IsNull(c.City,'')+' - '+IsNull(c.PinCode,'')+', District: '+IsNull(c.District,'')+' ('+ IsNull(d.StateName,'')+')' Else c.ShippingAddress End as ScratchNo"

        Sql = ""

        No = 0
        ' Runs three times (No = 1, 2, 3), labelling the copies Original, Transporter and Office.
        ' Each pass appends one SELECT ending in UNION ALL, so the result holds every bill line
        ' three times, told apart by the copy number aliased as BillNo.
        Do

            No = No + 1

            If No = 1 Then
                ShowCopyType = "Original Copy"
            ElseIf No = 2 Then
                ShowCopyType = "Transporter Copy"
            Else
                ShowCopyType = "Office Copy"
            End If

            ShowCopyType = UCase(ShowCopyType)

            GrName = ""

            If Trim(UCase(BillType)) = "W" Then

                GrName = ",b.MemFirstName +' ' + b.MemLastName + ' (Distributor)' As MemName"
                ' Columns are aliased onto the report's fixed field names, so an alias need not
                ' match its content: the copy label goes into PurchasedBy and IsKit into
                ' ProductId. The S subquery numbers this bill's kit and P-type lines by BillId
                ' into CardNo, and other lines get 0 through IsNull.
                Sql = Sql & " Select " & No & " as BillNo, '" & ShowCopyType & "' as PurchasedBy,a.BatchNo as ReferralName,IsKit as ProductId,c.PanNo as EntryBy,a.MRP as TotalRP,'' as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (a.IsKit='N' And a.ProdType='P') OR (a.IsKit='Y') Then a.ProductId Else '' End as KitId,a.BillType,a.BillId as SpillIncome,a.BillId,a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,a.TaxAmount+a.NetAmount as NetIncome,a.RPValue," & ScratchNo_ & ",a.DocketNo as SponserIdNo,a.DocketDate as FromDate,IsNull(c.Address1,'') + ', City: ' + IsNull(c.City,'') + ' - ' + IsNull(c.PinCode,'') + ', District: ' + IsNull(c.District,'') + ' (' + IsNull(d.StateName,'') + ')' as KitName,a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,BillDate,FCode as MemIdNo,'' as EntryBy" & GrName & ",b.MemFirstName +' ' + b.MemLastName As SponserName,'' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank_Clm & " as BankName, '' as BranchName, A.ProductId, a.ProductName, A.Qty as OrdQty,A.DispatchQty As Qty,A.DispatchQty As DisQty, A.RemainingQty RemQty, A.Rate, a.Bv,BVValue,Tax,TaxAmount,TaxAmount as ChqAmt,NetAmount as Amount,NetAmount+TaxAmount as NetPayable,a.DiscountPer as ClsBal,a.Discount as DirectIncome,a.TaxType,a.Discount as Deduction,a.Remarks From TrnProductDispatchDetail as a LEFT JOIN TrnOrder as b ON a.OrderNo=b.OrderNo LEFT JOIN M_MemberMaster as c ON a.FormNo=c.FormNo LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode LEFT JOIN M_StateDivMaster as e On b.StateCode=e.StateCode LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,BillNo From TrnProductDispatchDetail Where (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(BillNoSql_) & "') as S ON a.BillId=S.BillId And a.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(BillNoSql_) & "' UNION ALL"

            ElseIf Trim(UCase(BillType)) = "R" Or Trim(UCase(BillType)) = "D" Then

                GrName = ",c.MemFirstName +' ' + c.MemLastName + ' (Distributor)' As MemName"
                ' Same field layout built from TrnBillMain and TrnBillDetails. The party name
                ' fills both MemName and SponserName, and the pay mode and payment detail go out
                ' under DistrictName and StateName.
                Sql = Sql & " Select " & No & " as BillNo, '" & ShowCopyType & "' as PurchasedBy,b.BatchNo as ReferralName,b.IsKit as ProductId,'' as EntryBy,b.MRP as TotalRP,a.Series as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (b.IsKit='N' And b.ProdType='P') OR (b.IsKit='Y') Then b.ProductId Else '' End as KitId,a.BillType, b.BillId as SpillIncome,a.BillId, a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,b.TaxAmount+b.NetAmount as NetIncome,b.RPValue,'' as ScratchNo, a.DocketNo as SponserIdNo,a.BillDate as FromDate, '' as KitName, a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,a.BillDate,a.FCode as MemIdNo, '' as EntryBy,a.PartyName As MemName,a.PartyName As SponserName, '' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, a.BankName as BankName, '' as BranchName, b.ProductId, b.ProductName, b.Qty,  b.OrdQty, b.Qty As DisQty, b.RemQty, b.Rate, b.Bv,b.BVValue,b.Tax,b.TaxAmount,b.TaxAmount as ChqAmt,  b.NetAmount as Amount,b.NetAmount+b.TaxAmount as NetPayable,b.DiscountPer as ClsBal,a.Discount as DirectIncome,b.TaxType,a.PayMode as DistrictName,a.PaymentDtl as StateName,a.Remarks From TrnBillMain as a LEFT JOIN TrnBillDetails as b ON a.BillNo=b.BillNo LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From TrnBillDetails Where (IsKit='Y' OR ProdType='P') AND BillNo in ('" & BillNoSql_ & "')) as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo in ('" & BillNoSql_ & "') UNION ALL"

            ElseIf Trim(UCase(BillType)) = "G" Then

                GrName = ",a.PartyName + ' (Customer)' As MemName"
                ' As the R/D query, but the party name gets a (Customer) suffix and the bank
                ' column comes from PayModeBank_Clm.
                Sql = Sql & " Select " & No & " as BillNo, '" & ShowCopyType & "' as PurchasedBy,b.BatchNo as ReferralName,b.IsKit as ProductId,'' as EntryBy,b.MRP as TotalRP,a.Series as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (b.IsKit='N' And b.ProdType='P') OR (b.IsKit='Y') Then b.ProductId Else '' End as KitId,a.BillType, b.BillId as SpillIncome,a.BillId, a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,b.TaxAmount+b.NetAmount as NetIncome,b.RPValue, '' as ScratchNo, a.DocketNo as SponserIdNo,a.BillDate as FromDate, '' as KitName,a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,a.BillDate,a.FCode as MemIdNo, '' as EntryBy" & GrName & ",a.PartyName As SponserName, '' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank_Clm & " as BankName, '' as BranchName, b.ProductId, b.ProductName, b.Qty,  b.OrdQty, b.Qty As DisQty, b.RemQty, b.Rate,b.Rate*b.Qty as BVValue, b.Bv,b.BVValue,b.Tax,b.TaxAmount,b.TaxAmount as ChqAmt,  b.NetAmount as Amount,b.NetAmount+b.TaxAmount as NetPayable,b.DiscountPer as ClsBal,a.Discount as SpillOver,a.Discount as DirectIncome,b.TaxType,a.PayMode as DistrictName,a.PaymentDtl as StateName,a.Remarks From TrnBillMain as a LEFT JOIN TrnBillDetails as b ON a.BillNo=b.BillNo LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From TrnBillDetails Where (IsKit='Y' OR ProdType='P') And BillNo='" & Trim(BillNoSql_) & "')as S ON b.BillNo=S.BillNo And b.BillId=s.BillId And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(BillNoSql_) & "' UNION ALL"

            End If

        Loop Until No >= 3

        ' Removes the last nine characters, the trailing UNION ALL words, and leaves a space in
        ' their place. Once any type has matched, the appended selects make the string far longer
        ' than 2.
        If Len(Sql) > 2 Then Sql = Sql.Substring(0, Len(Sql) - 9)
        ' Empty Sql means the bill type matched none of W, R, D or G.
        If Sql = "" Then
            MsgBox("Customer/Distributor Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
            If IsPurchaseBill = True Then
                CompName = OrgName : CompAdd = OrgFullAdd : SoldBy_TINNo = OrgTinNo : SoldBy_CINNo = OrgGSTIN : SoldBy_StateName = OrgStateName
            End If
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Fills table LoadBill in Ds, which the following lines read by name.
        MyWs.RetrData(Ds, "LoadBill", Sql, DsnName, UserName, Passw)

        Dim GroupId_ As Integer = 0
        Dim CenterName_ As Object = ""
        Dim Address_ As String = ""

        If Ds.Tables("LoadBill").Rows.Count > 0 Then

            ' Tax type comes from the first row only: V maps to the VAT label, and any other
            ' value, including blank, maps to CST.
            TaxType = Ds.Tables("LoadBill").Rows(0).Item("TaxType")

            If Trim(TaxType) = "V" Then
                TaxType = "VAT Tax(%)"
            Else
                TaxType = "CST Tax(%)"
            End If

            ' Looks up the seller in the cached party master by the first row's SoldBy code.
            BillDtl = Mstr_DS.Tables(Tbl_PartyMstr).Select("PartyCode='" & Ds.Tables("LoadBill").Rows(0).Item("SoldBy") & "'")
            If BillDtl.Length > 0 Then

                GroupId_ = BillDtl(0).Item("GroupID")

                CenterName_ = BillDtl(0).Item(Clm_PartyMstr_Dis)

                ' Address_ is still empty here, so the city text starts the string. For example,
                ' city Nagpur and pin 440001 give 'City: Nagpur - 440001', and a pin code of "0"
                ' is left off.
                If Not Address_ = "" Then Address_ = Address_ & ", "
                If BillDtl(0).Item(Clm_CityMstr_Dis) <> "" Then Address_ = Address_ & "City: " & BillDtl(0).Item(Clm_CityMstr_Dis)
                If BillDtl(0).Item("Pincode") <> "0" Then Address_ = Address_ & " - " & BillDtl(0).Item("Pincode")

            End If

        End If

        ' If no party row was found, or the party's GroupID is 0, the heading falls back to the
        ' logged-in group and the SoldBy name and address globals.
        If GroupId_ = 0 Then
            GroupId_ = LoginGroupId
            CenterName_ = SoldBy_Name
            Address_ = SoldBy_FullAdd
        End If

        Dim PrintCompName As String, PrintCompAdd As String, PrintCompTerm As String
        Dim FooterName_ As String, PrintRegOffAdd As String

        ' When stockist-wise display is on, stockist sellers print their own name and address with
        ' no terms, footer or registered office line. All other sellers get the company heading.
        If GroupId_ = GrpID_Stockiest And IsShow_DataStockiestWise = True Then
            PrintCompName = CenterName_
            PrintCompAdd = Address_
            PrintCompTerm = ""
            FooterName_ = ""
            PrintRegOffAdd = ""
        Else
            PrintCompName = CompName
            PrintCompAdd = SoldBy_FullAdd
            PrintCompTerm = CompTerm
            FooterName_ = "For " & CompName
            PrintRegOffAdd = RegOffAdd_
        End If

        Dim BankDtl As String = ""
        Dim Narr_ As String = ""

        ' Fills BankDtl and Narr_ from this bill's pay mode rows whose status is Y.
        Get_PayModeDetail(BillNo_, BankDtl, Narr_, "Y")

        Dim DelText As String = ""
        Dim FooterCompName_ As String

        ' Field names for the report, matched by position to the values in TaxDtl. Both lists hold
        ' 23 entries, and the doubled semicolon in TaxDtl leaves SoldByName empty.
        FooterCompName_ = "CompName;CompAdd;CompTinNo;CompCSTNo;CompPANNo;InvoiceType;SoldByName;SoldByAdd;CompRegOffAdd;CustTINNo;FooterCompName;CompTerm;TaxDetail;TaxPer_Str;TaxAmt_Str;Amount_Str;TotalAmt_Str;SoldByGroupId;SoldPartyCIN;TaxType;Bankdetail;Narration;DeletedText"
        TaxDtl = PrintCompName & ";" & CompAdd & ";" & SoldBy_TINNo & ";" & SoldBy_CSTNo & ";" & SoldBy_PANNo & ";" & InvoiceType & ";;" & PrintCompAdd & ";" & PrintRegOffAdd & ";" & CustTINNo_ & ";" & FooterName_ & ";" & PrintCompTerm & ";" & Get_TaxDetail(Trim(BillNo_), False, False, False) & ";" & TaxPer_Str & ";" & TaxAmt_Str & ";" & Amount_Str & ";" & TotalAmt_Str & ";" & Trim(LoginGroupId) & ";" & Trim(SoldBy_CINNo) & ";" & TaxType & ";" & BankDtl & ";" & Narr_ & ";" & DelText
        Print_DSReport(Ds, "LoadBill", Rpt_OrderBillingFormat_, FooterCompName_, TaxDtl, DsnName, UserName, Passw)

        ' Restores the globals that were saved before the print.
        If IsPurchaseBill = True Then
            CompName = OrgName : CompAdd = OrgFullAdd : SoldBy_TINNo = OrgTinNo : SoldBy_CINNo = OrgGSTIN : SoldBy_StateName = OrgStateName
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of bank names, each followed by its pay prefix, skipping
    ''' prefix C, and returns the first row's narration. For example, rows with prefixes Q, C and N
    ''' for banks A, B and E give 'A(Q), E(N)'. Both outputs are reset first, so a bill with no
    ''' matching rows leaves them empty.
    ''' </summary>
    Public Sub Get_PayModeDetail(ByVal BillNo_ As String, ByRef BankDtl As String, ByRef Narr_ As String, Optional ByRef ActiveStatus As String = "Y")
        Dim SqlStr As String = ""
        Dim MyDs As New DataSet
        Dim i As Integer

        BankDtl = ""
        Narr_ = ""

        ' The inner join on BankCode drops pay mode rows without a matching bank. Rows come back
        ' in AID order, which sets the order of the list and decides which row supplies the
        ' narration.
        SqlStr = "SELECT a.PayPrefix,b.BankName,a.Narration FROM TrnPayModeDetail as a,M_BankMaster as b WHERE a.BankCode=b.BankCode AND a.ActiveStatus='" & Replace(ActiveStatus, "'", "''") & "' AND a.BillNo='" & Trim(Replace(BillNo_, "'", "''")) & "' Order By a.AID"
        If MyDs.Tables.Contains("LoadBillPaymodeDtl") = True Then MyDs.Tables("LoadBillPaymodeDtl").Clear()
        MyWs.RetrData(MyDs, "LoadBillPaymodeDtl", SqlStr, DsnName, UserName, Passw)

        For i = 0 To (MyDs.Tables("LoadBillPaymodeDtl").Rows.Count - 1)
            ' The prefix comparison is trimmed and case-insensitive, so 'c ' is skipped as well.
            If UCase(Trim(MyDs.Tables("LoadBillPaymodeDtl").Rows(i).Item("PayPrefix"))) <> "C" Then
                If Not BankDtl = "" Then BankDtl = BankDtl & ", "
                BankDtl = BankDtl & MyDs.Tables("LoadBillPaymodeDtl").Rows(i).Item(Clm_BankMstr_Dis) & "(" & Trim(MyDs.Tables("LoadBillPaymodeDtl").Rows(i).Item("PayPrefix")) & ")"
            End If

        Next

        ' Narration is taken from the first row even when that row's prefix is C.
        If MyDs.Tables("LoadBillPaymodeDtl").Rows.Count > 0 Then Narr_ = MyDs.Tables("LoadBillPaymodeDtl").Rows(0).Item("Narration")

    End Sub

End Module
