' Prints the bill of a cancelled sale from the deleted-bill tables as a three-copy report, and
' hands V and S invoice types to the GST invoice printer instead. The bill type read by
' Get_DeletedBillType decides which tables the query reads. One UNION ALL query with one SELECT
' per copy loads the bill into a DataSet. Seller heading values are then worked out and passed
' with the data to Print_DSReport as two matching semicolon lists. Both query builders write the
' module-level Sql string, and the module also has two small helpers for ID numbers and
' zero-padded serial numbers.
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports Microsoft.Office.Interop

Partial Module ModuleFun

#Region "Members Master"
#End Region


    ''' <summary>
    ''' Prints three labelled copies of a cancelled bill, identified by bill number, bill ID and
    ''' optionally a financial session; when no rows can be built it shows a message and prints
    ''' nothing.
    ''' </summary>
    Public Sub Print_Deleted_Order_Bill(ByVal BillNo_ As String, ByVal BillID_ As Integer, Optional ByVal PrintFSessId As Integer = 0)
        ' The invoice type is compared trimmed and upper-cased, so " v" also goes to the GST
        ' invoice printer and this routine ends there.
        Dim InvType_ As String = Get_InvoiceType(BillNo_, False)
        If Trim(UCase(InvType_)) = "V" Or Trim(UCase(InvType_)) = "S" Then
            Call Print_GST_Invoice(BillNo_, False)
            Exit Sub
        End If
        Dim BillType_, ChkMsg As String
        Cursor.Current = Cursors.WaitCursor

        ' A session of zero or less falls back to the current FSessId, and every SELECT below
        ' filters on it.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)

        Dim MyDs_ As New DataSet
        Dim CrpRpt_ As New Object
        CrpRpt_ = New Rpt_OrderBillingFormat
        Dim Bill_Type_HdText, Bill_Type As String
        Bill_Type_HdText = "RETAIL INVOICE"

        ' This fixed string is sent to the report as the CustTINNo field.
        Dim InvType_Val As String = "00000000000"
        Dim OtherValue As String = ""
        Dim AddDist As String = ""
        Dim CustomAdd_Dist As String = ""
        Dim PayModeBank = "a.BankName"
        Dim PayModeChqNo = "a.PayMode"
        Dim PayModeChqDate = "a.ChDdNo"
        Dim PayModeChqAmt = "a.ChDate"
        Dim MemberRef_ID = "a.ChAmt"

        Dim RegOffNote As String
        ' The registered-office line reaches the report only in the non-stockiest heading, as
        ' CompRegOffAdd.
        OtherValue = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd

        ' Only W, R, D and G match a branch in the loop; any other value, including an empty one,
        ' leaves Sql empty and triggers the not-found message.
        BillType_ = Get_DeletedBillType(Trim(BillNo_), BillID_)
        AddDist = ""

        If True Then
            If True Then
                ' Uses the customer's shipping address unless it is blank or '0'; otherwise it
                ' joins Address1, City, PinCode, District and state name, with IsNull turning
                ' missing parts into empty text.
                AddDist = "Case When (c.ShippingAddress='' Or c.ShippingAddress='0') Then IsNull(c.Address1,'')+', City: '+IsNull(c.City,'')+' - '+IsNull(c.PinCode,'')+', District: '+IsNull(c.District,'')+' ('+ IsNull(d.StateName,'')+')' Else c.ShippingAddress End as ScratchNo"
            Else
                AddDist = "c.ShippingAddress as ScratchNo"
            End If
        Else
            AddDist = "IsNull(c.Address1,'')+', City: '+IsNull(c.City,'')+' - '+IsNull(c.PinCode,'')+', District: '+IsNull(c.District,'')+' ('+ IsNull(d.StateName,'')+')' as ScratchNo"
        End If

        ' Single quotes are doubled so the bill number can sit inside SQL string literals.
        Dim SqlBillNo_ As String = Replace(BillNo_, "'", "''")

        Sql = ""
        ' Each pass appends one full SELECT ending in " UNION ALL", so the result holds every bill
        ' line three times, tagged by copy number (aliased BillNo) and upper-cased copy label
        ' (aliased PurchasedBy).
        For Cnt As Int16 = 1 To 3
            If Cnt = 1 Then
                RegOffNote = "Original Copy"
            ElseIf Cnt = 2 Then
                RegOffNote = "Transporter Copy"
            Else
                RegOffNote = "Office Copy"
            End If
            RegOffNote = UCase(RegOffNote)

            Dim MemFirstLastName_Str As String = ""
            ' W bills are read from the deleted dispatch detail table, joined to the order, member
            ' master and state tables.
            If Trim(UCase(BillType_)) = "W" Then
                If True Then
                    MemFirstLastName_Str = ",b.MemFirstName +' ' + b.MemLastName As MemName"
                    ' This second assignment replaces the first, so the member name always carries
                    ' the " (Distributor)" suffix.
                    If True Then MemFirstLastName_Str = ",b.MemFirstName +' ' + b.MemLastName + ' (Distributor)' As MemName"
                    ' LEFT JOINs keep dispatch lines even when no order or member row matches; the
                    ' S subquery numbers kit or product rows with Row_Number, and IsNull gives
                    ' CardNo 0 where no S row joins.
                    Sql &= " Select " & Cnt & " as BillNo, '" & RegOffNote & "' as PurchasedBy,a.BatchNo as ReferralName,IsKit as ProductId,IsNull(c.PanNo,'') as EntryBy,a.MRP as TotalRP,'' as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (a.IsKit='N' And a.ProdType='P') OR (a.IsKit='Y') Then a.ProductId Else '' End as KitId,a.BillType,a.BillId as SpillIncome,a.BillId,a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,a.TaxAmount+a.NetAmount as NetIncome,a.RPValue," & AddDist & ",a.DocketNo as SponserIdNo,a.DocketDate as FromDate,IsNull(c.Address1,'') + ', City: ' + IsNull(c.City,'') + ' - ' + IsNull(c.PinCode,'') + ', District: ' + IsNull(c.District,'') + ' (' + IsNull(d.StateName,'') + ')' as KitName,a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,BillDate,FCode as MemIdNo,'' as EntryBy" & MemFirstLastName_Str & ",b.MemFirstName +' ' + b.MemLastName As SponserName,'' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank & " as BankName, '' as BranchName, A.ProductId, a.ProductName, A.Qty as OrdQty,A.DispatchQty As Qty,A.DispatchQty As DisQty, A.RemainingQty RemQty, A.Rate, a.Bv,BVValue,Tax,TaxAmount,TaxAmount as ChqAmt,NetAmount as Amount,NetAmount+TaxAmount as NetPayable,a.DiscountPer as ClsBal,a.Discount as DirectIncome,a.TaxType,a.Discount as Deduction,a.Remarks From DeletedProductDispatchDetail as a LEFT JOIN TrnOrder as b ON a.OrderNo=b.OrderNo LEFT JOIN M_MemberMaster as c ON a.FormNo=c.FormNo LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode LEFT JOIN M_StateDivMaster as e On b.StateCode=e.StateCode LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From DeletedProductDispatchDetail Where (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(SqlBillNo_) & "' And BillID='" & BillID_ & "') as S ON a.BillId=S.BillId And a.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(SqlBillNo_) & "' And a.BillID='" & BillID_ & "' UNION ALL"
                Else
                    ' IsNull prefers the member master name and falls back to the order's name
                    ' when the member row is missing.
                    MemFirstLastName_Str = ",IsNull(c.MemFirstName,b.MemFirstName) +' ' + IsNull(c.MemFirstName,b.MemLastName) As MemName"
                    If True Then MemFirstLastName_Str = ",IsNull(c.MemFirstName,b.MemFirstName) +' ' + IsNull(c.MemFirstName,b.MemLastName) + ' (Distributor)' As MemName"
                    Sql &= " Select " & Cnt & " as BillNo, '" & RegOffNote & "' as PurchasedBy,a.BatchNo as ReferralName,a.IsKit as ProductId,IsNull(c.PanNo,'') as EntryBy,a.MRP as TotalRP,'' as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (a.IsKit='N' And a.ProdType='P') OR (a.IsKit='Y') Then a.ProductId Else '' End as KitId,a.BillType,a.BillId as SpillIncome,a.BillId,a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,a.TaxAmount+a.NetAmount as NetIncome,a.RPValue," & AddDist & ",a.DocketNo as SponserIdNo,a.DocketDate as FromDate,IsNull(c.Address1,'') + ', City: ' + IsNull(c.City,'') + ' - ' + IsNull(c.PinCode,'') + ', District: ' + IsNull(c.District,'') + ' (' + IsNull(d.StateName,'') + ')' as KitName,a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,BillDate,IsNull(c.IDNo,a.FCode) as MemIdNo,'' as EntryBy" & MemFirstLastName_Str & ",b.MemFirstName +' ' + b.MemLastName As SponserName,'' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank & " as BankName, '' as BranchName, A.ProductId, a.ProductName,A.Qty as OrdQty,A.DispatchQty As Qty,A.DispatchQty As DisQty, A.RemainingQty RemQty,A.Rate, a.Bv,BVValue,Tax,TaxAmount,TaxAmount as ChqAmt,NetAmount as Amount,NetAmount+TaxAmount as NetPayable,a.DiscountPer as ClsBal,a.Discount as DirectIncome,a.Discount as Deduction,a.TaxType,a.Remarks From DeletedProductDispatchDetail as a LEFT JOIN TrnOrder as b ON a.OrderNo=b.OrderNo LEFT JOIN M_MemberMaster as c ON a.FormNo=c.FormNo LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode LEFT JOIN M_StateDivMaster as e On b.StateCode=e.StateCode LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From DeletedProductDispatchDetail Where (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(SqlBillNo_) & "' And BillID='" & BillID_ & "') as S ON a.BillId=S.BillId And a.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(SqlBillNo_) & "' And a.BillID='" & BillID_ & "' UNION ALL"
                End If
            ElseIf Trim(UCase(BillType_)) = "R" Or Trim(UCase(BillType_)) = "D" Then
                ' R and D bills read the deleted bill header joined to its detail lines on BillNo,
                ' FSessId and BillId, giving one row per detail line.
                MemFirstLastName_Str = ",c.MemFirstName +' ' + c.MemLastName As MemName"
                If True Then MemFirstLastName_Str = ",c.MemFirstName +' ' + c.MemLastName + ' (Distributor)' As MemName"
                ' Payment mode and payment details are returned in the DistrictName and StateName
                ' columns.
                Sql &= " Select " & Cnt & " as BillNo, '" & RegOffNote & "' as PurchasedBy,b.BatchNo as ReferralName,b.IsKit as ProductId,IsNull(c.PanNo,'') as EntryBy,b.MRP as TotalRP,a.Series as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (b.IsKit='N' And b.ProdType='P') OR (b.IsKit='Y') Then b.ProductId Else '' End as KitId,a.BillType, b.BillId as SpillIncome,a.BillId, a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,b.TaxAmount+b.NetAmount as NetIncome,b.RPValue," & AddDist & ", a.DocketNo as SponserIdNo,a.BillDate as FromDate, IsNull(c.Address1,'') + ', City: ' + IsNull(c.City,'') + ' - ' + IsNull(c.PinCode,'') + ', District: ' + IsNull(c.District,'') + ' (' + IsNull(d.StateName,'') + ')' as KitName, a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,a.BillDate,a.FCode as MemIdNo, '' as EntryBy" & MemFirstLastName_Str & ",c.MemFirstName +' ' + c.MemLastName As SponserName, '' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank & " as BankName, '' as BranchName, b.ProductId, b.ProductName, b.Qty,  b.OrdQty, b.Qty As DisQty, b.RemQty, b.Rate, b.Bv,b.BVValue,b.Tax,b.TaxAmount,b.TaxAmount as ChqAmt,  b.NetAmount as Amount,b.NetAmount+b.TaxAmount as NetPayable,b.DiscountPer as ClsBal,a.Discount as DirectIncome,b.TaxType,a.PayMode as DistrictName,a.PaymentDtl as StateName,a.Remarks From DeletedBillMain as a LEFT JOIN DeletedBillDetails as b ON a.BillNo=b.BillNo And a.FSessId=b.FSessId And a.BillId=b.BillId LEFT JOIN M_MemberMaster as c ON a.FormNo=c.FormNo  LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,BillNo,FSessId From DeletedBillDetails Where (IsKit='Y' OR ProdType='P') AND BillNo in ('" & SqlBillNo_ & "') And BillID IN ('" & BillID_ & "')) as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo in ('" & SqlBillNo_ & "') And a.BillID IN ('" & BillID_ & "') UNION ALL"
            ElseIf Trim(UCase(BillType_)) = "G" Then
                ' G bills use the party name with a " (Customer)" suffix and join no member or
                ' state tables, so the PAN, ScratchNo and KitName columns come back empty.
                MemFirstLastName_Str = ",a.PartyName As MemName"
                If True Then MemFirstLastName_Str = ",a.PartyName + ' (Customer)' As MemName"
                Sql &= " Select " & Cnt & " as BillNo, '" & RegOffNote & "' as PurchasedBy,b.BatchNo as ReferralName,b.IsKit as ProductId,'' as EntryBy,b.MRP as TotalRP,a.Series as ActiveStatus,a.SoldBy,a.SoldBy as EntryBy,IsNull(S.SNo,0) as CardNo,Case When (b.IsKit='N' And b.ProdType='P') OR (b.IsKit='Y') Then b.ProductId Else '' End as KitId,a.BillType, b.BillId as SpillIncome,a.BillId, a.UserBillNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate,b.TaxAmount+b.NetAmount as NetIncome,b.RPValue, '' as ScratchNo, a.DocketNo as SponserIdNo,a.BillDate as FromDate, '' as KitName,a.LocName as Address,a.CourierName as CityName,a.PinCode,a.BillNo as Leg,a.BillDate,a.FCode as MemIdNo, '' as EntryBy" & MemFirstLastName_Str & ",a.PartyName As SponserName, '' as PayMode,0 as ChDdNo, '' as ChDate, 0 as ChAmt, " & PayModeBank & " as BankName, '' as BranchName, b.ProductId, b.ProductName, b.Qty,  b.OrdQty, b.Qty As DisQty, b.RemQty, b.Rate,b.Rate*b.Qty as BVValue, b.Bv,b.BVValue,b.Tax,b.TaxAmount,b.TaxAmount as ChqAmt,  b.NetAmount as Amount,b.NetAmount+b.TaxAmount as NetPayable,b.DiscountPer as ClsBal,a.Discount as SpillOver,a.Discount as DirectIncome,b.TaxType,a.PayMode as DistrictName,a.PaymentDtl as StateName,a.Remarks From DeletedBillMain as a LEFT JOIN DeletedBillDetails as b ON a.BillNo=b.BillNo And a.FSessId=b.FSessId And a.BillId=b.BillId LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From DeletedBillDetails Where (IsKit='Y' OR ProdType='P') And BillNo='" & Trim(SqlBillNo_) & "' And BillID IN ('" & BillID_ & "'))as S ON b.BillNo=S.BillNo And b.BillId=s.BillId And a.FSessId=S.FSessId WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(SqlBillNo_) & "' And a.BillID IN ('" & BillID_ & "') UNION ALL"
            End If
        Next
        ' Removes the last nine characters, "UNION ALL", from the final SELECT and leaves only its
        ' leading space; without this the query would end in a dangling UNION.
        If Len(Sql) > 2 Then Sql = Sql.Substring(0, Len(Sql) - 9)
        If Sql = "" Then
            MsgBox("Customer/Distributor Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        ' Fills the "LoadBill" table of MyDs_ with the three-copy result through MyWs.
        MyWs.RetrData(MyDs_, "LoadBill", Sql, DsnName, UserName, Passw)

        Dim ChkGrpId As Integer = 0, ChkMemUsrName As Object = "", ChkMemUsrAdd As String = ""
        Dim TaxType_Src As String = ""
        Dim TBRw() As DataRow
        ' Seller and tax settings come only from the first row, because every row belongs to the
        ' same bill.
        If MyDs_.Tables("LoadBill").Rows.Count > 0 Then

            TaxType_Src = MyDs_.Tables("LoadBill").Rows(0)("TaxType")
            ' Only a trimmed "V" becomes the VAT label; any other tax type, including empty,
            ' prints as CST.
            If Trim(TaxType_Src) = "V" Then
                TaxType_Src = "VAT Tax(%)"
            Else
                TaxType_Src = "CST Tax(%)"
            End If

            ' Looks up the selling party in the cached party master by the first row's SoldBy
            ' code.
            TBRw = Mstr_DS.Tables(Tbl_PartyMstr).Select("PartyCode='" & MyDs_.Tables("LoadBill").Rows(0)("SoldBy") & "'")
            If TBRw.Length > 0 Then
                ChkGrpId = TBRw(0)("GroupID")
                ChkMemUsrName = TBRw(0)(Clm_PartyMstr_Dis)

                If ChkMemUsrAdd <> "" Then ChkMemUsrAdd &= ", "
                ' Builds the seller address from city and pincode; for example city "Pune" with
                ' pincode "411001" gives "City: Pune - 411001", and a pincode of "0" is left out.
                If TBRw(0)(Clm_CityMstr_Dis) <> "" Then ChkMemUsrAdd &= "City: " & TBRw(0)(Clm_CityMstr_Dis)

                If TBRw(0)("Pincode") <> "0" Then ChkMemUsrAdd &= " - " & TBRw(0)("Pincode")
            End If
        End If
        ' When no party row was found, or its group ID is 0, the login group and the global seller
        ' name and address are used.
        If ChkGrpId = 0 Then
            ChkGrpId = LoginGroupId
            ChkMemUsrName = SoldBy_Name
            ChkMemUsrAdd = SoldBy_FullAdd
        End If

        Dim CompName_1, CompAdd_1, Term_1, CompName_2, OtherBankDetail As String
        ' A stockiest seller with stockiest-wise display on gets its own name and address in the
        ' heading, with terms, footer name and bank detail left blank; all other sellers get the
        ' company name, terms, "For <company>" and the registered-office line.
        If ChkGrpId = GrpID_Stockiest And IsShow_DataStockiestWise = True Then
            CompName_1 = ChkMemUsrName
            CompAdd_1 = ChkMemUsrAdd
            Term_1 = ""
            CompName_2 = ""

            OtherBankDetail = ""
        Else
            CompName_1 = CompName
            CompAdd_1 = SoldBy_FullAdd
            Term_1 = CompTerm
            CompName_2 = "For " & CompName
            OtherBankDetail = OtherValue
        End If

        Dim DistName As String = "", CustPayMode As String = "", MemLastName As String

        ' DistName and CustPayMode are passed here and later sent as the Bankdetail and Narration
        ' fields.
        Call Get_PayModeDetail(BillNo_, DistName, CustPayMode, "Y")
        ' Sent as DeletedText, so the printed bill is marked as cancelled.
        ChkMsg = "CANCELLED BILL"

        ' Field names are paired by position with the values in ChkVal; both lists hold 23
        ' entries.
        Dim ChkVar As String = "CompName;CompAdd;CompTinNo;CompCSTNo;CompPANNo;InvoiceType;SoldByName;SoldByAdd;CompRegOffAdd;CustTINNo;FooterCompName;CompTerm;TaxDetail;TaxPer_Str;TaxAmt_Str;Amount_Str;TotalAmt_Str;SoldByGroupId;SoldPartyCIN;TaxType;Bankdetail;Narration;DeletedText"
        ' The empty entry between ";;" is SoldByName. Concatenation runs left to right, so
        ' Get_TaxDetail is called before TaxPer_Str, TaxAmt_Str, Amount_Str and TotalAmt_Str are
        ' read.
        Dim ChkVal As String = CompName_1 & ";" & CompAdd & ";" & SoldBy_TINNo & ";" & SoldBy_CSTNo & ";" & SoldBy_PANNo & ";" & Bill_Type_HdText & ";;" & CompAdd_1 & ";" & OtherBankDetail & ";" & InvType_Val & ";" & CompName_2 & ";" & Term_1 & ";" & Get_TaxDetail(Trim(BillNo_), False, False, False) & ";" & TaxPer_Str & ";" & TaxAmt_Str & ";" & Amount_Str & ";" & TotalAmt_Str & ";" & Trim(LoginGroupId) & ";" & Trim(SoldBy_CINNo) & ";" & TaxType_Src & ";" & DistName & ";" & CustPayMode & ";" & ChkMsg
        ' The report is printed with the web connection settings, while the bill data above was
        ' read with the DsnName settings.
        Call Print_DSReport(MyDs_, "LoadBill", CrpRpt_, ChkVar, ChkVal, WebDsnName, WebUserName, WebPassw)

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the BillType of the deleted bill with this number and ID, or Nothing when no row
    ''' matches, because the function value is never assigned in that case.
    ''' </summary>
    Public Function Get_DeletedBillType(ByVal Bill_No As String, ByVal BillId As Integer) As String
        Sql = ""
        Dim DsBillType As New DataSet
        ' The bill number is trimmed and its quotes doubled before it is put inside the literal;
        ' Val turns the ID into a number.
        Sql = "Select BillType From DeletedBillMain Where BillNo='" & Replace(Trim(Bill_No), "'", "''") & "' And BillId='" & Val(BillId) & "'"
        If DsBillType.Tables.Contains("BillType") Then DsBillType.Tables("BillType").Clear()
        MyWs.RetrData(DsBillType, "BillType", Sql, DsnName, UserName, Passw)
        ' Only the first matching row is read.
        If DsBillType.Tables("BillType").Rows.Count > 0 Then Get_DeletedBillType = DsBillType.Tables("BillType").Rows(0)("BillType")
        ' Sql is cleared again so the shared string does not keep this query for the next caller.
        Sql = ""
    End Function

#Region "Common Functions"
    ''' <summary>
    ''' Because 0 = 1 is false, the prefix branch never runs and the ID is returned exactly as
    ''' given.
    ''' </summary>
    Public Function Get_FullIDNo(ByVal IdNo_ As String) As String
        If 0 = 1 And Val(IdNo_) > 0 Then
            If UCase(IdNo_.Substring(0, 2)) = CompPrefix Or Val(IdNo_) = 0 Then
            Else
                IdNo_ = CompPrefix & IdNo_
            End If
        End If
        Return IdNo_
    End Function

    ''' <summary>
    ''' Pads a serial number with leading zeros to at least three characters.
    ''' </summary>
    Public Function Add_Zero_Before_MaxSNo(ByVal SNo As String) As String
        Dim ZeroB_SNo As String = ""
        Dim MaxLen_SNo As Integer = 2
        If Val(MaxLen_SNo) > 0 Then
            ' The loop runs from the current length to 2 and adds one zero per pass: "5" becomes
            ' "005", "12" becomes "012", "" becomes "000", and "123" runs no pass and stays as it
            ' is.
            For ZeroCnt As Integer = Len(SNo) To MaxLen_SNo
                ZeroB_SNo &= "0"
            Next
        End If
        Return ZeroB_SNo & SNo
    End Function

#End Region

End Module
