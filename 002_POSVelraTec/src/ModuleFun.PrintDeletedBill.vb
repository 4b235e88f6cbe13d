' Prints a cancelled bill from the DeletedBillMain and DeletedBillDetails tables. It first sends
' some invoice types to Print_GST_Invoice and some bill types to Print_Deleted_Order_Bill. For the
' rest it builds one SQL query based on the order type and loads the lines into BillRptTable. It
' then reads header values from the first row and looks up member or ledger details. Finally it
' picks a report class, sets its parameters and shows it in FrmReportViewer, stamped "CANCELLED
' BILL".
Imports System.Data.SqlClient

Partial Module ModuleFun

    ''' <summary>
    ''' PrintBillNo and PrintBillID together pick the deleted bill; PrintFSessId picks the session,
    ''' and 0 (the default) means the current FSessId. Get_IDDtlFromMemMstr only affects
    ''' ExtraDiscountText, which is blank either way.
    ''' </summary>
    Public Sub Print_DeletedBill(ByVal PrintBillNo As String, ByVal PrintBillID As Integer, Optional ByVal Get_IDDtlFromMemMstr As Boolean = False, Optional ByVal PrintFSessId As Integer = 0)
        'Calling Procedure -> Print_Deleted_Order_Bill
        Dim vblNet, RoundOff, RP, STaxAmt As Double
        Dim PrintNetAmount, PrintFType, PrintBType, BType, DisPer, Printdis, EConNo, CtrID, MemberCode As String
        ' The invoice type is worked out from the bill number alone, before anything else runs.
        ' This decides at once whether the GST printer takes over.
        Dim InvFType As String = Get_InvoiceType(PrintBillNo, False)
        Dim InvType, OBNO, PayMode, ROPrdFlagForTaxRepot, Memaddress, FName, OrdType, FmAdd, FmNm, pr_Addr, RegDate As String
        ' These are declared As Object, so calls such as SetDataSource and SetParameterValue on
        ' RptLateBindObj are bound at run time. The one With block below can therefore serve
        ' whichever report class is chosen later.
        Dim BillType, RptLateBindObj, OrdTyp, UsrBNo As Object
        Dim DsTbl, DsTrnBillMain, DsPartyInfo As DataSet
        Dim eCount As Integer
        Dim SqlCmd, PrintSTaxInfo, ObjPrclrQry, TaxName, VCTinNo, NoTelshortBtn, ExtraDiscountText As String
        Dim DaTrnXFerMain As SqlDataAdapter
        Dim ObjFrmRptVw As FrmReportViewer
        Dim InvoicePrefix As String, PrintSeries As Short
        Dim FromPreFix, RemarkStr, FullInvNo As String

        ' Types V and S go to Print_GST_Invoice and return at once. None of the deleted-bill
        ' queries below run for them.
        If Trim(UCase(InvFType)) = "V" Or Trim(UCase(InvFType)) = "S" Then
            Print_GST_Invoice(PrintBillNo, False)
            Exit Sub
        End If
        ' A session of 0 or less falls back to the module's FSessId. Every query below then
        ' filters on the same session.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)
        DsPartyInfo = New DataSet
        DsTrnBillMain = New DataSet
        DaTrnXFerMain = New SqlDataAdapter
        DsTbl = New DataSet

        ROPrdFlagForTaxRepot = "N"
        NoTelshortBtn = ""
        RptLateBindObj = New Object()
        OrdTyp = ""
        InvType = ""
        BillType = ""
        UsrBNo = ""
        TaxName = ""
        FmNm = ""
        FmAdd = ""
        FName = ""
        OrdType = ""
        Memaddress = ""
        VCTinNo = ""
        EConNo = "0"
        PrintFType = ""
        DisPer = 0
        Printdis = ""
        CtrID = ""
        BType = ""
        ObjPrclrQry = ""
        ' This registered-office line is passed as CompRegOffAdd only to reports other than
        ' RptWRReportForPUCNew.
        pr_Addr = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd

        NoTelshortBtn = ""

        ' Only row 0 of this result is used, for the bill's header fields. A bill with several
        ' detail lines gives repeated rows. Quotes in the bill number are doubled so it can sit
        ' inside the SQL literal.
        Dim ChkProdTypeStr As String = "Select a.OrderType,a.FType,b.ProductId,a.BillType,a.UserBillNo From DeletedBillMain as a,DeletedBillDetails as b Where a.BillNo=b.BillNo And a.FSessId=b.FSessId And a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Replace(Trim(PrintBillNo), "'", "''") & "' And a.BillID='" & PrintBillID & "'"
        If DsTbl.Tables.Contains("ChkProd") Then DsTbl.Tables("ChkProd").Clear()
        MyWs.RetrData(DsTbl, "ChkProd", ChkProdTypeStr, DsnName, UserName, Passw)

        ' If no row matches, PrintFType, BillType and OrdType stay blank. The bill then reaches
        ' the generic query path, and UsrBNo falls back below.
        If DsTbl.Tables("ChkProd").Rows.Count > 0 Then
            PrintFType = DsTbl.Tables("ChkProd").Rows(0)("FType")
            BillType = DsTbl.Tables("ChkProd").Rows(0)("BillType")
            UsrBNo = DsTbl.Tables("ChkProd").Rows(0)("UserBillNo")
            OrdType = DsTbl.Tables("ChkProd").Rows(0)("OrderType")
        End If

        ' The user-facing bill number falls back to the internal one. It ends up in the viewer's
        ' title bar.
        If Trim(UsrBNo) = "" Then UsrBNo = Trim(PrintBillNo)

        ' Only PrintFType is trimmed and uppercased here. BillType and OrdType are compared
        ' exactly as the database returned them.
        PrintFType = Trim(UCase(PrintFType))

        Try

            ExtraDiscountText = ""
            If Get_IDDtlFromMemMstr = True Then ExtraDiscountText = ""

            ' Member (M), GC and W types, and bills with BillType D, are handed to
            ' Print_Deleted_Order_Bill. This method then returns without building a report itself.
            If PrintFType = "M" Or PrintFType = "GC" Or BillType = "D" Or PrintFType = "W" Then

                If True Or PrintFType = "W" Then
                    Print_Deleted_Order_Bill(Trim(PrintBillNo), Val(PrintBillID), Val(PrintFSessId))
                    Exit Sub

                ElseIf True Or PrintFType = "GC" Then
                    ObjPrclrQry = "Select b.Series,b.STNFormNo as Fld3,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,a.TaxType,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,b.CashReward,b.CommssnAmt,a.DiscountPer as DiscPer,a.Discount as TotalTradeDisc,b.FreightType,b.Discount,B.TotalQty,B.DiscountAmt,B.UserName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, B.FormNo as FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty,c.MRp as Mrp, A.Rate,A.BV as Bv,A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCountAmt,b.CashDiscPer,b.CashDiscAmount, B.NetPayable As NetPayable, B.Amount As Amount,c.Remarks as Series,B.FCode As FCode,b.NetPayable,b.ChDdNo,b.ChDate,b.BankName,b.PaymentDtl,b.PayMode,b.FreightType as FreightType,b.ChAmt,b.RndOff as RndOff,Cast('' as Image) as FirmLogo,a.BvValue,b.BvValue as NetBv,b.RpValue,b.IsReceive,b.RefId,b.RefName,b.Remarks,b.FType,b.PartyName,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive='G' then 'Customer Bill' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' end end end end end end end end as BillType,b.STaxAmount,b.CardAmount,b.PayMode,a.BillFor " & _
                        " From DeletedBillDetails As A,DeletedBillMain As B,M_ProductMaster as c Where A.BillNo=B.BillNo And A.FSessId=B.FSessId And a.FSessId='" & Val(PrintFSessId) & "' And A.BillNo ='" & Replace(PrintBillNo, "'", "''") & "' And b.BillID='" & PrintBillID & "' and a.ProductId=c.ProdId and b.ActiveStatus='Y' " & NoTelshortBtn & " Order By a.BillId"
                Else
                    ObjPrclrQry = "Select b.Series,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,b.CashReward,b.CommssnAmt,a.TaxType,a.DiscountPer as DiscPer,a.Discount as TotalTradeDisc,b.FreightType,b.Discount,B.TotalQty,B.DiscountAmt,B.UserName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, B.FormNo as FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty,c.MRp as Mrp, A.Rate,A.BV as Bv,A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCountAmt,b.CashDiscPer,b.CashDiscAmount, B.NetPayable As NetPayable, B.Amount As Amount,c.Remarks as Series,IsNull(d.IDNo,B.FCode) As FCode,Case When (IsNull(D.MemFirstName,'') + ' ' + IsNull(d.MemLastName,'')) = '' Then b.PartyName Else IsNull(d.MemFirstName,'') + ' ' + IsNull(d.MemLastName,'') End as PartyName,b.NetPayable,b.ChDdNo,b.ChDate,b.BankName,b.PaymentDtl,b.PayMode,b.FreightType as FreightType,b.ChAmt,b.RndOff as RndOff,Cast('' as Image) as FirmLogo,a.BvValue,b.BvValue as NetBv,b.RpValue,b.IsReceive,b.RefId,b.RefName,b.Remarks,b.FType,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive='G' then 'Customer Bill' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' end end end end end end end end as BillType,b.STaxAmount,b.CardAmount,b.PayMode,a.BillFor "
                    ObjPrclrQry = ObjPrclrQry & " From DeletedBillDetails As A LEFT JOIN DeletedBillMain As B ON A.BillNo=B.BillNo And A.FSessId=B.FSessId LEFT JOIN M_ProductMaster as c ON a.ProductId=c.ProdId LEFT JOIN M_MemberMaster as d ON b.BillFor=Cast(d.FormNo as Varchar) Where b.FSessId='" & Val(PrintFSessId) & "' And A.BillNo='" & Replace(PrintBillNo, "'", "''") & "' And b.BillID='" & PrintBillID & "' And b.ActiveStatus='Y' " & NoTelshortBtn & " Order By a.BillId"
                End If
            Else
                ' Order type O prints the same bill lines three times, once for each copy label,
                ' in a single query built from three SELECTs joined by UNION ALL.
                If OrdType = "O" Then
                    ' Each pass tags its rows with Fld1 = PrintSeries (1, 2 or 3) and with the
                    ' copy label in BillFor. This lets the report tell the copies apart.
                    For PrintSeries = 1 To 3
                        If PrintSeries = 1 Then
                            InvoicePrefix = "Original Copy"
                        ElseIf PrintSeries = 2 Then
                            InvoicePrefix = "Transporter Copy"
                        Else
                            InvoicePrefix = "Office Copy"
                        End If
                        ' The labels are uppercased before being embedded as SQL string literals.
                        ' Ordering by BillFor then sorts them alphabetically: OFFICE COPY,
                        ' ORIGINAL COPY, TRANSPORTER COPY.
                        InvoicePrefix = UCase(InvoicePrefix)
                        ' In S, only kit lines and ProdType P lines get a running serial
                        ' number (Val5); other lines get 0 and a blank ProductId. ChAmt is the
                        ' rate before line discount, e.g. Rate 90 with DiscountPer 10 gives
                        ' 90*100/90 = 100. A line at 100% has no such rate, so ChAmt and TotalTax
                        ' are left empty (NULLIF) rather than dividing by zero.
                        ObjPrclrQry = ObjPrclrQry & " Select " & PrintSeries & " as Fld1, '" & InvoicePrefix & "' as BillFor,A.ProdType as Fld5,A.IsKit as Fld1,A.TaxAmount+A.NetAmount as NetBV,A.MRP,b.Series,a.BillId,IsNull(S.SNo,0) as Val5, Case When (a.IsKit='N' And a.ProdType='P') OR (a.IsKit='Y') Then a.ProductId Else '' End as ProductId,b.Discount as TotalDiscount,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,b.CashDiscPer,b.CashDiscAmount,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,a.TaxType,a.DiscountPer as val3,a.Discount as val4,b.PaymentDtl as PaymodeDtl,a.RpValue,b.PartyName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo,Convert(Varchar,A.BillDate ,6) as BillDate,b.TaxAmount as Val2, A.SoldBy, A.FormNo, A.ProductName, A.BatchNo, A.Qty, A.Rate,A.Rate * 100 /NULLIF(100-a.DiscountPer,0) as ChAmt,A.Rate * A.Qty * 100 /NULLIF(100-a.DiscountPer,0) as TotalTax, A.BVValue, A.Tax As TaxPer, A.TaxAmount, A.NetAmount,  B.DisCount As TotalDiscount,b.ChAmt, B.NetPayable As NetPayable, B.Amount As Amount, A.BV, B.BVValue As NetBV, d.Remarks as Series,b.FType,B.FCode As FCode,b.NetPayable,Cast(b.ChddNo as Varchar) as ChddNo,Cast(b.ChDate as DateTime) as ChDate,b.BankName,b.PayMode,b.RefName,b.DelvPlace,b.TransporterName,b.LR as LrNo,b.LrDate,b.DispatchTo,b.FreightType,b.FreightAmt,B.RndOff as RndOff,C.TinNo as TinNo,Cast('' as image) as FirmLogo,b.Remarks,b.OrderNo as Fld4,b.OrderDate as RegDate,b.IsReceive,a.TaxAmount,a.Tax as Val1,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive Is Null then '' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' else Case When b.IsReceive='Z' then 'Freedom Kit Bill' end end end end end end end end end as BillType,b.STaxAmount,b.Remarks From DeletedBillDetails As A LEFT JOIN DeletedBillMain As B  ON A.BillNo=B.BillNo And A.FSessId=B.FSessId And A.BillId=B.BillId LEFT JOIN M_LedgerMaster as c ON a.FCode=c.PartyCode LEFT JOIN M_ProductMaster as d ON a.ProductId=d.ProdId LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,BillNo From DeletedBillDetails Where (IsKit='Y' OR ProdType='P') And BillNo='" & Replace(Trim(PrintBillNo), "'", "''") & "' And BillID='" & PrintBillID & "' )as S ON a.BillNo=S.BillNo And a.BillId=s.BillId Where A.FSessId='" & Val(PrintFSessId) & "' And A.BillNo = '" & Replace(Trim(PrintBillNo), "'", "''") & "' And A.BillID='" & PrintBillID & "' And b.ActiveStatus='Y' " & NoTelshortBtn & " UNION ALL"
                    Next

                    ' Every pass ends with " UNION ALL". Cutting the last 9 characters removes
                    ' "UNION ALL" and leaves the space before it. The ORDER BY can then follow the
                    ' last SELECT directly.
                    If Len(ObjPrclrQry) > 2 Then
                        ObjPrclrQry = ObjPrclrQry.Substring(0, Len(ObjPrclrQry) - 9)
                    End If
                    ' Sorting by BillFor first keeps each copy's lines together, and BillId keeps
                    ' the line order within a copy.
                    ObjPrclrQry = ObjPrclrQry & " Order By BillFor,a.BillId"
                Else
                    ' Unlike the O path, this query uses INNER JOINs to ledger and product master.
                    ' A detail line with no matching party or product row is left out of the
                    ' printout. The serial-number subquery S here reads TrnBillDetails rather than
                    ' DeletedBillDetails. It joins on BillId, BillNo and FSessId, so lines with no
                    ' match get Val5 = 0.
                    ObjPrclrQry = "Select IsNull(S.SNo,0) as Val5,Case When (A.IsKit='N' And A.ProdType='P') OR (A.IsKit='Y') Then A.ProductId Else '' End as ProductId,A.ProdType as Fld5,A.IsKit as Fld1,A.TaxAmount+A.NetAmount as NetBV,A.MRP,b.Discount as Val1,b.Series,b.Discount as TotalDiscount,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,b.CashDiscPer,b.CashDiscAmount,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,a.DiscountPer as val3,a.Discount as val4,b.PaymentDtl as PaymodeDtl,a.RpValue,b.PartyName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo,Convert(Varchar,A.BillDate ,6) as BillDate,b.TaxAmount as Val2, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue, A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,A.TaxType, A.BV, B.BVValue As NetBV, d.Remarks as Series,b.FType,B.FCode As FCode,b.NetPayable,Cast(b.ChddNo as Varchar) as ChddNo,Cast(b.ChDate as DateTime) as ChDate,b.BankName,b.PayMode,b.ChAmt,b.RefName,b.DelvPlace,b.TransporterName,b.LR as LrNo,b.LrDate,b.DispatchTo,b.FreightType,b.FreightAmt,B.RndOff as RndOff,C.TinNo as TinNo,Cast('' as image) as FirmLogo,a.BillFor as BillFor,b.Remarks,b.OrderNo as Fld4,b.OrderDate as RegDate,b.IsReceive,a.TaxAmount,a.Tax as Val1,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive Is Null then '' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' else Case When b.IsReceive='Z' then 'Freedom Kit Bill' end end end end end end end end end as BillType,b.STaxAmount,b.Remarks From DeletedBillDetails As A INNER JOIN DeletedBillMain As B ON A.BillNo=B.BillNo And A.FSessId=B.FSessId And A.BillId=B.BillId INNER JOIN M_LedgerMaster as c ON a.FCode=c.PartyCode INNER JOIN M_ProductMaster as d ON a.ProductId=d.ProdId LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From TrnBillDetails Where (IsKit='Y' OR ProdType='P') AND BillNo in ('" & Replace(PrintBillNo, "'", "''") & "')) as S ON a.BillId=S.BillId And a.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE B.FSessId='" & Val(PrintFSessId) & "' And A.BillNo = '" & Replace(PrintBillNo, "'", "''") & "' And b.BillID='" & PrintBillID & "' and b.ActiveStatus='Y' " & NoTelshortBtn & " Order By a.BillId"
                End If
            End If

            ' All later header values come from this table, so the query above must return the
            ' columns read below, such as CustMobNo, FCode, STaxAmount and CashDiscPer.
            MyWs.RetrData(DsTbl, "BillRptTable", ObjPrclrQry, DsnName, UserName, Passw)

            ' An empty result means the bill has no active detail rows in this session. A message
            ' is shown and nothing is printed.
            If DsTbl.Tables("BillRptTable").Rows.Count = 0 Then
                MsgBox("Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
                Exit Sub
            End If

            ' This runs on BillRptTable after it is loaded and before it becomes the report's data
            ' source.
            Fill_Logo_in_DataRow(DsTbl, "BillRptTable", False)
            ' Header fields are taken from the first line only. Every row of a bill carries the
            ' same DeletedBillMain values, so any row would do.
            CtrID = DsTbl.Tables("BillRptTable").Rows(0)("CustMobNo")
            MemberCode = DsTbl.Tables("BillRptTable").Rows(0)("FCode")
            PrintFType = DsTbl.Tables("BillRptTable").Rows(0)("FType")
            PrintBType = DsTbl.Tables("BillRptTable").Rows(0)("BillType")
            BType = DsTbl.Tables("BillRptTable").Rows(0)("BillTypePrefix")
            PayMode = DsTbl.Tables("BillRptTable").Rows(0)("IsReceive")
            STaxAmt = DsTbl.Tables("BillRptTable").Rows(0)("STaxAmount")
            RP = DsTbl.Tables("BillRptTable").Rows(0)("RpValue")
            ' The bill's Remarks column is held in RegDate. It is later passed to the report as
            ' the Remarks parameter.
            RegDate = DsTbl.Tables("BillRptTable").Rows(0)("Remarks")
            vblNet = DsTbl.Tables("BillRptTable").Rows(0)("NetPayable")
            OBNO = DsTbl.Tables("BillRptTable").Rows(0)("FormNo")     'FormNo.
            RoundOff = DsTbl.Tables("BillRptTable").Rows(0)("RndOff")
            OBNO = Trim(OBNO)
            ' A FormNo of "0" is treated as no member form. For example, OBNO "0" becomes "", so
            ' Val(OBNO) is 0 and the member lookup below is skipped.
            If Trim(OBNO) = "0" Then OBNO = ""
            DisPer = DsTbl.Tables("BillRptTable").Rows(0)("CashDiscPer")

            ' The service tax line only appears when the bill has a positive service tax amount.
            ' Otherwise an empty string is passed as STaxInfo.
            If STaxAmt > 0.0 Then
                PrintSTaxInfo = "**Service Tax Amount @ 10.3%=" & STaxAmt
            Else
                PrintSTaxInfo = ""
            End If

            ' RptFlag becomes 2 when the bill has a cash discount, with a label such as "Cash
            ' Disc.5%(-)" for CashDiscPer 5. Otherwise RptFlag is 1 and CType stays blank.
            If DsTbl.Tables("BillRptTable").Rows(0)("CashDiscAmount") > 0 Then
                eCount = 2
                Printdis = "Cash Disc." & Val(DisPer) & "%(-)"
            Else
                eCount = 1
            End If

            ' Member name and address are read through the Web connection (WebDsnName), not the
            ' billing connection. This happens only for type M with a nonzero FormNo whose
            ' BillTypePrefix is not W.
            If Val(OBNO) <> 0 And (Trim(UCase(PrintFType)) = "M") And Trim(UCase(BType)) <> "W" Then
                SqlCmd = "Select MemFirstName + ' ' + MemLastName as MemName,IsNull(Address1,'') as Address From M_MemberMaster Where IDNo='" & Replace(OBNO, "'", "''") & "'"
                MyWs.RetrData(DsTbl, "MemDtl", SqlCmd, WebDsnName, WebUserName, WebPassw)
                If DsTbl.Tables("MemDtl").Rows.Count > 0 Then
                    FName = DsTbl.Tables("MemDtl").Rows(0)("MemName")
                    Memaddress = DsTbl.Tables("MemDtl").Rows(0)("Address")
                End If
            Else
                ' Without a member lookup, the display name comes from the bill row's
                ' business-name column. OBNO is replaced by the party code, so IdNo shows FCode.
                FName = DsTbl.Tables("BillRptTable").Rows(0)(Clm_PartyMstr_Dis)     'BusinessName
                Memaddress = ""
                OBNO = DsTbl.Tables("BillRptTable").Rows(0)("FCode")
            End If

            If PrintFType <> "M" And PrintFType <> "GC" Then
                ' PartyNameWidGrpNm is "Name (Group)" when the party has a group, and an empty
                ' string when GroupName is null. For example, PartyName "X" in group "Y" gives "X
                ' (Y)".
                SqlCmd = "Select Case When b.GroupName Is Null Then '' Else a.PartyName + ' ('+ b.GroupName+')' End As PartyNameWidGrpNm,* From M_LedgerMaster as a LEFT JOIN M_GroupMaster as b ON a.GroupId=b.GroupId WHERE PartyCode='" & Replace(MemberCode, "'", "''") & "'"
                ' Clearing the table first means a refill replaces the party rows instead of
                ' adding to them.
                If DsPartyInfo.Tables.Contains(Tbl_PartyMstr) Then DsPartyInfo.Tables(Tbl_PartyMstr).Clear()
                MyWs.RetrData(DsPartyInfo, Tbl_PartyMstr, SqlCmd, DsnName, UserName, Passw)
                ' With no ledger row, FmNm, FmAdd and VCTinNo stay blank and EConNo stays "0".
                If DsPartyInfo.Tables(Tbl_PartyMstr).Rows.Count > 0 Then
                    If True Then
                        FmNm = DsPartyInfo.Tables(Tbl_PartyMstr).Rows(0)("PartyNameWidGrpNm")        'Party_Name_With_Group_Name.
                    Else
                        FmNm = DsPartyInfo.Tables(Tbl_PartyMstr).Rows(0)(Clm_PartyMstr_Dis)        'BusinessName
                    End If
                    FmAdd = DsPartyInfo.Tables(Tbl_PartyMstr).Rows(0)("Address1")     'Address1
                    VCTinNo = DsPartyInfo.Tables(Tbl_PartyMstr).Rows(0)("TinNo")     'TinNumber
                    EConNo = DsPartyInfo.Tables(Tbl_PartyMstr).Rows(0)("MobileNo")
                End If
            End If

            ' The amount in words uses NetPayable from the first row, which already includes
            ' RndOff.
            PrintNetAmount = AmountInWords(vblNet)
            ' The report class is chosen in this order: order type O first, then M/GC, then
            ' BillTypePrefix S, and otherwise the PUC report.
            If OrdType = "O" Then
                TaxName = DsTbl.Tables("BillRptTable").Rows(0)("TaxType")
                ' Only TaxType V is labelled VAT. Every other value, blank included, is labelled
                ' CST.
                If Trim(TaxName) = "V" Then
                    TaxName = "VAT Tax(%)"
                Else
                    TaxName = "CST Tax(%)"
                End If
                ' Get_TaxDetail runs before the TaxPer_Str, TaxAmt_Str, Amount_Str and
                ' TotalAmt_Str values are passed to the report.
                Get_TaxDetail(PrintBillNo, False, False, False)
                RptLateBindObj = New RptBillAgnstStockiestOrder
            ElseIf PrintFType = "M" Or PrintFType = "GC" Then
                ' For M and GC the party name and address parameters are sent blank. Member
                ' details go through DName and MemAdd instead.
                FmNm = ""
                FmAdd = ""
                RptLateBindObj = New BillReporWithTaxNew
                If PrintFType = "GC" Then
                    ' For GC, the mobile number from CustMobNo is appended to the IdNo text,
                    ' padded with spaces so it prints on the same line.
                    OBNO = OBNO & "                Contact No.: " & Trim(CtrID)
                End If
            ElseIf PrintFType = "-1" And Trim(UCase(BType)) = "S" Or Trim(UCase(BType)) = "S" Then
                RptLateBindObj = New RptWRBillrptforDepoNew
            Else
                RptLateBindObj = New RptWRReportForPUCNew
                OrdTyp = Trim(DsTbl.Tables("BillRptTable").Rows(0)("TaxType"))
                ' TaxType F switches the PUC report's heading to the 'C' form invoice. Any other
                ' value gives a plain INVOICE heading.
                If Trim(OrdTyp) = "F" Then
                    InvType = "INVOICE AGAINST 'C' FORM"
                Else
                    InvType = "INVOICE"
                End If
            End If

            With RptLateBindObj
                ' Binding the data source before setting parameters fixes the rows every copy and
                ' line will print from.
                .SetDataSource(DsTbl.Tables("BillRptTable"))
                ' The four tax summary strings and the tax label go only to the stockist order
                ' report, the only one built for order type O.
                If OrdType = "O" Then
                    .SetParameterValue("TaxPer_Str", TaxPer_Str)
                    .SetParameterValue("TaxAmt_Str", TaxAmt_Str)
                    .SetParameterValue("Amount_Str", Amount_Str)
                    .SetParameterValue("TotalAmt_Str", TotalAmt_Str)
                    .SetParameterValue("Taxtype", TaxName)
                End If
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("TinNo", SoldBy_TINNo)
                ' The parameter name comes from Clm_PartyMstr_Dis, the same name used for the
                ' business-name column read earlier.
                .SetParameterValue(Clm_PartyMstr_Dis, FmNm)
                .SetParameterValue("PartyAdd", FmAdd)
                .SetParameterValue("AmtInWords", PrintNetAmount)
                .SetParameterValue("BillType", PrintBType)
                .SetParameterValue("Remarks", RegDate)
                .SetParameterValue("SoldPartyCIN", SoldBy_CINNo)
                .SetParameterValue("SoldByState", SoldBy_StateName)

                ' The report is identified by its full type name, which is the assembly name plus
                ' the class name. Object.ToString returns this when a class does not override it.
                If RptLateBindObj.ToString <> My.Application.Info.AssemblyName & ".RptWRReportForPUCNew" Then
                    .SetParameterValue("SoldByGroupId", LoginGroupId)
                    .SetParameterValue("CompRegOffAdd", pr_Addr)
                End If

                If RptLateBindObj.ToString = My.Application.Info.AssemblyName & ".RptWRReportForPUCNew" Then
                    .SetParameterValue("InvoiceHeader", InvType)
                End If

                ' The depot report gets the stock transfer label from LblStockTransNote as its
                ' heading.
                If RptLateBindObj.ToString = My.Application.Info.AssemblyName & ".RptWRBillrptforDepoNew" Then
                    RptLateBindObj.SetParameterValue("InvoiceHeader", LblStockTransNote)
                End If

                ' M and GC reports take member, BV and service tax parameters. The other reports
                ' take ledger TIN, contact number and round-off parameters.
                If PrintFType = "M" Or PrintFType = "GC" Then
                    .SetParameterValue("CompPANNo", CompPANNo)
                    .SetParameterValue("YearPrefix", FYearPrefix)
                    .SetParameterValue("IdNo", OBNO)
                    .SetParameterValue("DName", FName)
                    .SetParameterValue("RptFlag", eCount)
                    .SetParameterValue("MemAdd", Memaddress)
                    .SetParameterValue("CType", Printdis)
                    .SetParameterValue("STaxInfo", PrintSTaxInfo)
                    .SetParameterValue("STaxNo", CompSTaxNo)
                    .SetParameterValue("IsReceive", PayMode)
                    .SetParameterValue("Display", "Total B.V.")
                    .SetParameterValue("Display1", Obj_Txt_BV)
                    .SetParameterValue("Display2", "Net B.V.Value")
                    .SetParameterValue("RP", RP)
                Else
                    ' ROPrdFlagForTaxRepot is always "N" here, so ItHasROProds_ is passed as "N".
                    .SetParameterValue("ItHasROProds_", ROPrdFlagForTaxRepot)
                    .SetParameterValue("CompTinNo", SoldBy_TINNo)
                    .SetParameterValue("TinNo", VCTinNo)
                    .SetParameterValue("CtNo", EConNo)
                    .SetParameterValue("RndOff", RoundOff)
                    .SetParameterValue("SoldPartyTIN", SoldBy_TINNo)
                    .SetParameterValue("SoldByPartyAdd", SoldBy_FullAdd)
                End If

                ' Both strings are reset before the pay-mode call. Whatever they hold afterwards
                ' is shown as BankDetail and Narration.
                FromPreFix = ""
                FullInvNo = ""
                Get_PayModeDetail(PrintBillNo, FromPreFix, FullInvNo, "Y")
                .SetParameterValue("BankDetail", FromPreFix)
                .SetParameterValue("Narration", FullInvNo)

                ' Every report printed here carries the "CANCELLED BILL" text.
                RemarkStr = "CANCELLED BILL"
                .SetParameterValue("DeletedText", RemarkStr)
            End With

            ' The viewer receives the fully prepared report object. Its title gets the user bill
            ' number, or the internal number when that is blank.
            ObjFrmRptVw = New FrmReportViewer(RptLateBindObj)
            ObjFrmRptVw.Text = ObjFrmRptVw.Text & " >> Bill No.: " & UsrBNo

            ObjFrmRptVw.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Print Bill..?")
        End Try
    End Sub

End Module
