' Prints one bill by choosing a route from its invoice type, format flag and bill fields. GST
' invoice types go to Print_GST_Invoice, POS format goes to Print_POS_Bill, and order-type bills
' go to Print_Order_Bill. Every other bill is loaded with a SQL query into the "BillRptTable"
' table through MyWs.RetrData, bound to one of three Crystal report classes, given its parameters
' and shown in FrmReportViewer. For purchase bills, the module-level seller fields (CompName,
' CompAdd, SoldBy_TINNo, SoldBy_CINNo, SoldBy_StateName) are blanked first. They are put back
' after the viewer is shown, when no rows are found, or when an exception is caught.
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Microsoft.Office.Interop
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Imports System.Math
Imports NewTexBoxControl
Partial Module ModuleFun

    ''' <summary>
    ''' PrintBillNo is the internal bill number. PrintFSessId picks the session, and zero falls back
    ''' to the current one. IsPOSFormat skips the invoice-type check and goes straight to the POS
    ''' layout. IsPurchaseBill prints without the company's own seller details.
    ''' </summary>
    Public Sub Print_Bill(ByVal PrintBillNo As String, Optional ByVal Get_IDDtlFromMemMstr As Boolean = False, Optional ByVal IsPurchaseBill As Boolean = False, Optional ByVal PrintFSessId As Integer = 0, Optional ByVal IsPOSFormat As Boolean = False, Optional ByVal Print_EditableBill As Boolean = False)
        If IsPOSFormat = False Then
            ' The invoice type is looked up before the blank-number check below, so an empty bill
            ' number still reaches Get_InvoiceType. A type of V or S, in any case and ignoring
            ' spaces, ends here in the GST layout.
            Dim InvType As String = Get_InvoiceType(PrintBillNo, Print_EditableBill)
            If Trim(UCase(InvType)) = "V" Or Trim(UCase(InvType)) = "S" Then
                Call Print_GST_Invoice(PrintBillNo, Print_EditableBill)
                Exit Sub
            End If

        End If
        ' A session of zero or less means the bill belongs to the session held in FSessId.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)
        ' A blank number or "0" ends the print silently, with no message.
        If Trim(PrintBillNo) = "" Or Trim(PrintBillNo) = "0" Then Exit Sub
        Dim MyDataSet As New DataSet, PartyDs As New DataSet, MyAdapter As New SqlDataAdapter
        Dim Dt As New DataSet
        Dim GetRoProd As String = "N", FilterLot As String = ""
        Dim GetProdReadyStatus As String = "N", QtyIN As String = "N" 'ITEMS READY FOR SALE CHK
        Dim PrintLotNo As Object = New Object
        Dim ReportObj As Object = New Object
        Dim PrintUserid As Object = ""
        Dim FType As String = ""
        Dim BillType_Val As Object
        Dim UserBillNo As Object = ""
        Dim MemName As String = "", MemAdd As String = "", Address As String = "", AutoMobileStr As String = ""
        Dim OrderType As String = "", BillType As String = "", MobileNo As String = "0", [CType] As String = ""
        Dim Refid As String = ""
        Dim Ftype1 As String = ""
        Dim Bill_04_c As String = ""
        Dim PADDRESS As String = ""
        Dim CashDisc_Per As String = ""
        Dim CashDisc_Str As String = ""
        Dim CashDisc As Integer = 0, RndOff As Double = 0
        Dim DataLabel As String
        Dim PrtCity As String
        Dim STNFormNo As String = ""
        Dim CompYearPrefix As String = ""
        Dim IDNo As String = ""
        Dim IDDate As String = ""
        Dim SrNo As String = ""
        Dim SrDate As String = ""
        Dim BillDate As String = ""
        Dim PrefixBillNo As String = ""
        Dim lblDistributorDetail As String = "", LblSrNo As String = ""
        Dim RefLabel As String = "", DelvAddLabel As String
        Dim FinalAddress As String = "", PDName As String = "", PCompName As String = "",
            PCompAdd As String = ""
        Dim _Remarks As String = ""
        Dim PCompState As String = "", PSoldByTin As String = "", PSoldByCINNo As String = "", _NetPayable As Double = 0,
            ChAmt As Double = 0
        Dim BvValue As Double = 0, STaxAmt As Double = 0
        Dim FilterStr As String = String.Empty
        Dim STaxInfoMsg As String = ""
        Dim PDName2 As String = ""
        Dim PaymodeDtl As String = "", PayNarration As String = "", DeletedText As String = "", NetBvVal As Double
        Dim NetB2B As String = ""
        Dim pIsKitId As Object
        Dim PartyStatev14 As String = "0"
        Dim TaxPerV14_Str As String = ""
        Dim InvTypeLabel14 As String = ""

        Dim InvTyp As String = ""
        Dim CompName_bu As String = "", CompAdd_bu As String = "", CompTag_bu As String = "", CompStateName_bu As String = ""
        Dim SoldByTinNo_bu As String = "", SoldByStaxNo_bu As String = ""
        Dim SoldByCinNo_bu As String = "", SoldByAreaName_bu As String = ""
        ' Footer line with the registered-office address. It is passed as CompRegOffAdd to every
        ' report type except the PUC one.
        Dim RegOffAdd As String = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd
        ' Doubles each single quote so the bill number stays inside the quoted SQL literals below:
        ' O'12 becomes O''12.
        Dim SafeBillNo As String = Replace(PrintBillNo, "'", "''")

        If IsPOSFormat = True Then
            Call Print_POS_Bill(PrintBillNo, PrintFSessId, Print_EditableBill)
            Exit Sub
        End If

        ' A purchase bill must not print the company as seller. The five seller fields are copied
        ' to the _bu variables and blanked, and each exit path after the Try restores them from
        ' those copies.
        If IsPurchaseBill = True Then
            CompName_bu = CompName
            CompAdd_bu = CompAdd
            SoldByTinNo_bu = SoldBy_TINNo
            SoldByCinNo_bu = SoldBy_CINNo
            SoldByAreaName_bu = SoldBy_StateName

            CompName = ""
            CompAdd = ""
            SoldBy_TINNo = ""
            SoldBy_CINNo = ""
            SoldBy_StateName = ""
        End If

        FilterStr = ""
        ' Reads header fields joined to detail rows. Only row 0 is used, because the header values
        ' repeat on every line. If the bill has no detail rows, FType and UserBillNo stay empty.
        Dim Str As String = "Select a.OrderType,a.FType,b.ProductId,a.BillType,a.UserBillNo From TrnBillMain as a,TrnBillDetails as b Where a.BillNo=b.BillNo And a.FSessId=b.FSessId And a.FSessId='" & Val(PrintFSessId) & "' And a.BillNo='" & Trim(SafeBillNo) & "'"

        If Dt.Tables.Contains("ChkProd") = True Then Dt.Tables("ChkProd").Clear()
        MyWs.RetrData(Dt, "ChkProd", Str, DsnName, UserName, Passw)
        If Dt.Tables("ChkProd").Rows.Count > 0 Then
            FType = Dt.Tables("ChkProd").Rows(0).Item("FType")
            BillType_Val = Dt.Tables("ChkProd").Rows(0).Item("BillType")
            UserBillNo = Dt.Tables("ChkProd").Rows(0).Item("UserBillNo")
            OrderType = Dt.Tables("ChkProd").Rows(0).Item("OrderType")
        End If

        ' UserBillNo is the number shown to the user. Without one, the internal number appears in
        ' the viewer title.
        If Trim(UserBillNo) = "" Then UserBillNo = Trim(PrintBillNo)

        ' FType is normalised here so the comparisons below match regardless of case or padding.
        FType = Trim(UCase(FType))
        Try

            Dim BillRptTables As String = ""

            Dim Cust_AutomobileStr As String = ""


            If Get_IDDtlFromMemMstr = True Then Cust_AutomobileStr = ""

            ' Bills of FType M, GC or W, or with BillType D, are handed to Print_Order_Bill with
            ' the trimmed number and session. The method then returns without building a report
            ' here.
            If FType = "M" Or FType = "GC" Or BillType_Val = "D" Or FType = "W" Then
                If 1 = 1 Or FType = "W" Then
                    Call Print_Order_Bill(Trim(PrintBillNo), IsPurchaseBill, Val(PrintFSessId))
                    Exit Sub
                ElseIf 1 = 1 Or FType = "GC" Then
                    Str = "Select b.Series,b.STNFormNo as Fld3,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,a.TaxType,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,b.CashReward,b.CommssnAmt,a.DiscountPer as DiscPer,a.Discount as TotalTradeDisc,b.FreightType,b.Discount,B.TotalQty,B.DiscountAmt,B.UserName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, B.FormNo as FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty,c.MRp as Mrp, A.Rate,A.BV as Bv,A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCountAmt,b.CashDiscPer,b.CashDiscAmount, B.NetPayable As NetPayable, B.Amount As Amount,c.Remarks as Series,B.FCode As FCode,b.NetPayable,b.ChDdNo,b.ChDate,b.BankName,b.PaymentDtl,b.PayMode,b.FreightType as FreightType,b.ChAmt,b.RndOff as RndOff,Cast('' as Image) as FirmLogo,a.BvValue,b.BvValue as NetBv,b.RpValue,b.IsReceive,b.RefId,b.RefName,b.Remarks,b.FType,b.PartyName,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive='G' then 'Customer Bill' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' end end end end end end end end as BillType,b.STaxAmount,b.CardAmount,b.PayMode,a.BillFor  From TrnBillDetails As A,TrnBillMain As B,M_ProductMaster as c Where A.BillNo=B.BillNo And A.FSessId=B.FSessId And a.FSessId='" & Val(PrintFSessId) & "' And A.BillNo ='" & SafeBillNo & "' and a.ProductId=c.ProdId and b.ActiveStatus='Y' " & FilterStr & " Order By a.BillId"
                Else
                    Str = "Select b.Series,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,b.CashReward,b.CommssnAmt,a.TaxType,a.DiscountPer as DiscPer,a.Discount as TotalTradeDisc,b.FreightType,b.Discount,B.TotalQty,B.DiscountAmt,B.UserName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, B.FormNo as FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty,c.MRp as Mrp, A.Rate,A.BV as Bv,A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCountAmt,b.CashDiscPer,b.CashDiscAmount, B.NetPayable As NetPayable, B.Amount As Amount,c.Remarks as Series,IsNull(d.IDNo,B.FCode) As FCode,Case When (IsNull(D.MemFirstName,'') + ' ' + IsNull(d.MemLastName,'')) = '' Then b.PartyName Else IsNull(d.MemFirstName,'') + ' ' + IsNull(d.MemLastName,'') End as PartyName,b.NetPayable,b.ChDdNo,b.ChDate,b.BankName,b.PaymentDtl,b.PayMode,b.FreightType as FreightType,b.ChAmt,b.RndOff as RndOff,Cast('' as Image) as FirmLogo,a.BvValue,b.BvValue as NetBv,b.RpValue,b.IsReceive,b.RefId,b.RefName,b.Remarks,b.FType,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive='G' then 'Customer Bill' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' end end end end end end end end as BillType,b.STaxAmount,b.CardAmount,b.PayMode,a.BillFor "

                    Str += " From TrnBillDetails As A LEFT JOIN TrnBillMain As B ON A.BillNo=B.BillNo And A.FSessId=B.FSessId LEFT JOIN M_ProductMaster as c ON a.ProductId=c.ProdId LEFT JOIN M_MemberMaster as d ON b.BillFor=Cast(d.FormNo as Varchar) Where b.FSessId='" & Val(PrintFSessId) & "' And A.BillNo ='" & SafeBillNo & "' And b.ActiveStatus='Y' " & FilterStr & " Order By a.BillId"
                End If

            ElseIf OrderType = "O" Then
                ' For order-type O bills, three copies of the same lines are stacked with UNION
                ' ALL. Each copy carries its number in Fld1 and its upper-case label in BillFor,
                ' so the report can break pages per copy.
                Dim CopyType As String
                Str = ""
                ' The copy count is fixed at three: Original, Transporter and Office.
                For CopyNo As Short = 1 To 3
                    If CopyNo = 1 Then
                        CopyType = "Original Copy"
                    ElseIf CopyNo = 2 Then
                        CopyType = "Transporter Copy"
                    Else
                        CopyType = "Office Copy"
                    End If
                    CopyType = UCase(CopyType)
                    ' Val5 numbers only kit rows and P-type rows, and other rows get 0 and a blank
                    ' ProductId. ChAmt is the rate before the line discount: rate 90 at 10% gives
                    ' 90*100/90 = 100. TotalTax is that times quantity: qty 2 gives 200. A line at 100%
                    ' has no such rate, so both are left empty (NULLIF) rather than dividing by zero.
                    Str = Str & " Select " & CopyNo & " as Fld1, '" & CopyType & "' as BillFor,A.ProdType as Fld5,A.IsKit as Fld1,A.TaxAmount+A.NetAmount as NetBV,A.MRP,b.Series,a.BillId,IsNull(S.SNo,0) as Val5, Case When (a.IsKit='N' And a.ProdType='P') OR (a.IsKit='Y') Then a.ProductId Else '' End as ProductId,b.Discount as TotalDiscount,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,b.CashDiscPer,b.CashDiscAmount,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,a.TaxType,a.DiscountPer as val3,a.Discount as val4,b.PaymentDtl as PaymodeDtl,a.RpValue,b.PartyName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo,Convert(Varchar,A.BillDate ,6) as BillDate,b.TaxAmount as Val2, A.SoldBy, A.FormNo, A.ProductName, A.BatchNo, A.Qty, A.Rate,A.Rate * 100 /NULLIF(100-a.DiscountPer,0) as ChAmt,A.Rate * A.Qty * 100 /NULLIF(100-a.DiscountPer,0) as TotalTax, A.BVValue, A.Tax As TaxPer, A.TaxAmount, A.NetAmount,  B.DisCount As TotalDiscount,b.ChAmt, B.NetPayable As NetPayable, B.Amount As Amount, A.BV, B.BVValue As NetBV, d.Remarks as Series,b.FType,B.FCode As FCode,b.NetPayable,Cast(b.ChddNo as Varchar) as ChddNo,Cast(b.ChDate as DateTime) as ChDate,b.BankName,b.PayMode,b.RefName,b.DelvPlace,b.TransporterName,b.LR as LrNo,b.LrDate,b.DispatchTo,b.FreightType,b.FreightAmt,B.RndOff as RndOff,C.TinNo as TinNo,Cast('' as image) as FirmLogo,b.Remarks,b.OrderNo as Fld4,b.OrderDate as RegDate,b.IsReceive,a.TaxAmount,a.Tax as Val1,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive Is Null then '' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' else Case When b.IsReceive='Z' then 'Freedom Kit Bill' end end end end end end end end end as BillType,b.STaxAmount,b.Remarks From TrnBillDetails As A LEFT JOIN TrnBillMain As B ON A.BillNo=B.BillNo And A.FSessId=B.FSessId LEFT JOIN M_LedgerMaster as c ON a.FCode=c.PartyCode LEFT JOIN M_ProductMaster as d ON a.ProductId=d.ProdId LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,FSessId,BillId,BillNo From TrnBillDetails Where (IsKit='Y' OR ProdType='P') And BillNo='" & Trim(SafeBillNo) & "')as S ON a.BillNo=S.BillNo And a.BillId=s.BillId Where A.FSessId='" & Val(PrintFSessId) & "' And A.BillNo = '" & Trim(SafeBillNo) & "' And b.ActiveStatus='Y' " & FilterStr & " UNION ALL"
                Next
                ' Each select ends in " UNION ALL". Removing the last 9 characters drops "UNION
                ' ALL" and leaves the preceding space, so the final select ends cleanly before
                ' ORDER BY.
                If Len(Str) > 2 Then Str = Str.Substring(0, Len(Str) - 9)
                ' Sorting by the BillFor text orders the copies alphabetically: OFFICE COPY,
                ' ORIGINAL COPY, TRANSPORTER COPY. Within each copy, lines keep their BillId
                ' order.
                Str += " Order By BillFor,a.BillId"
            Else
                ' Single-copy query for all remaining bills. Val5 numbers only kit rows and P-type
                ' product rows in BillId order, and every other row gets 0 and a blank ProductId.
                Str = "Select IsNull(S.SNo,0) as Val5,Case When (A.IsKit='N' And A.ProdType='P') OR (A.IsKit='Y') Then A.ProductId Else '' End as ProductId,A.ProdType as Fld5,A.IsKit as Fld1,A.TaxAmount+A.NetAmount as NetBV,A.MRP,b.Discount as Val1,b.Series,b.Discount as TotalDiscount,b.STNFormNo as Fld3,b.OrderType,b.BillType as BillTypePrefix,b.UserBillNo as Fld2,b.ReceiverMNo as CustMobNo,b.CashDiscPer,b.CashDiscAmount,a.DiscountPer as ProdDiscPer,a.Discount as ProdDiscAmt,a.DiscountPer as val3,a.Discount as val4,b.PaymentDtl as PaymodeDtl,a.RpValue,b.PartyName,B.UserBillNo as BillNo,B.BillNo as ActuallBillNo,Convert(Varchar,A.BillDate ,6) as BillDate,b.TaxAmount as Val2, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue, A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,A.TaxType, A.BV, B.BVValue As NetBV, d.Remarks as Series,b.FType,B.FCode As FCode,b.NetPayable,Cast(b.ChddNo as Varchar) as ChddNo,Cast(b.ChDate as DateTime) as ChDate,b.BankName,b.PayMode,b.ChAmt,b.RefName,b.DelvPlace,b.TransporterName,b.LR as LrNo,b.LrDate,b.DispatchTo,b.FreightType,b.FreightAmt,B.RndOff as RndOff,C.TinNo as TinNo,Cast('' as image) as FirmLogo,a.BillFor as BillFor,b.Remarks,b.OrderNo as Fld4,b.OrderDate as RegDate,b.IsReceive,a.TaxAmount,a.Tax as Val1,Case When b.IsReceive='B' Then 'Booking Invoice' else Case When b.IsReceive='O' then 'Old Booking Invoice' else Case When b.IsReceive='D' then 'Kit Bill' else Case When b.IsReceive='R' then 'Repurchase Bill' else Case When b.IsReceive='' then '' else Case When b.IsReceive Is Null then '' else Case When b.BillType='D' then 'Voucher Discount Bill' else Case When b.IsReceive='N' then '' else Case When b.IsReceive='Z' then 'Freedom Kit Bill' end end end end end end end end end as BillType,b.STaxAmount,b.Remarks"

                ' Inner joins are used here, unlike the order query. A line whose FCode has no
                ' ledger row or whose ProductId has no product row is dropped, and a bill with no
                ' surviving line is reported as not found.
                Str += " From TrnBillDetails As A INNER JOIN TrnBillMain As B ON A.BillNo=B.BillNo And A.FSessId=B.FSessId INNER JOIN M_LedgerMaster as c ON a.FCode=c.PartyCode INNER JOIN M_ProductMaster as d ON a.ProductId=d.ProdId LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From TrnBillDetails Where (IsKit='Y' OR ProdType='P') AND BillNo in ('" & SafeBillNo & "')) as S ON a.BillId=S.BillId And a.BillNo=S.BillNo And a.FSessId=S.FSessId WHERE B.FSessId='" & Val(PrintFSessId) & "' And A.BillNo = '" & SafeBillNo & "' and b.ActiveStatus='Y' " & FilterStr & " Order By a.BillId"

            End If
            MyWs.RetrData(Dt, "BillRptTable", Str, DsnName, UserName, Passw)
            ' With no rows there is nothing to bind. The seller fields are restored before
            ' leaving, because this exit bypasses the restore at the end of the Try.
            If Dt.Tables("BillRptTable").Rows.Count = 0 Then
                MsgBox("Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
                If IsPurchaseBill = True Then CompName = CompName_bu : CompAdd = CompAdd_bu : SoldBy_TINNo = SoldByTinNo_bu : SoldBy_CINNo = SoldByCinNo_bu : SoldBy_StateName = SoldByAreaName_bu
                Exit Sub
            End If

            ' Each query selects an empty image cast as FirmLogo, so the table already has that
            ' column when Fill_Logo_in_DataRow runs on it.
            Fill_Logo_in_DataRow(Dt, "BillRptTable", False)
            ' The remaining header values are all read from row 0. In the three-copy query, row 0
            ' belongs to whichever copy sorts first, but these fields are the same in every copy.
            MobileNo = Dt.Tables("BillRptTable").Rows(0).Item("CustMobNo")
            ' FType is reassigned from the loaded row here without trimming or upper-casing, so
            ' later comparisons use the stored value as it is.
            IDNo = Dt.Tables("BillRptTable").Rows(0).Item("FCode") : FType = Dt.Tables("BillRptTable").Rows(0).Item("FType")
            BillType = Dt.Tables("BillRptTable").Rows(0).Item("BillType")
            PrefixBillNo = Dt.Tables("BillRptTable").Rows(0).Item("BillTypePrefix")

            InvTyp = Dt.Tables("BillRptTable").Rows(0).Item("IsReceive")
            STaxAmt = Dt.Tables("BillRptTable").Rows(0).Item("STaxAmount")
            NetBvVal = Dt.Tables("BillRptTable").Rows(0).Item("RpValue")
            _Remarks = Dt.Tables("BillRptTable").Rows(0).Item("Remarks")
            _NetPayable = Dt.Tables("BillRptTable").Rows(0).Item("NetPayable")
            ' STNFormNo is taken from the FormNo column, not from Fld3. A value of "0" is treated
            ' as no form number.
            STNFormNo = Dt.Tables("BillRptTable").Rows(0).Item("FormNo")
            RndOff = Dt.Tables("BillRptTable").Rows(0).Item("RndOff")
            STNFormNo = Trim(STNFormNo)
            If Trim(STNFormNo) = "0" Then STNFormNo = ""
            CashDisc_Per = Dt.Tables("BillRptTable").Rows(0).Item("CashDiscPer")
            ' The service-tax note is printed only when a positive service-tax amount is stored on
            ' the bill.
            If STaxAmt > 0 Then
                STaxInfoMsg = "**Service Tax Amount @ 10.3%=" & STaxAmt
            Else
                STaxInfoMsg = ""
            End If

            ' CashDisc becomes the report's RptFlag: 2 when the bill has a cash discount amount,
            ' otherwise 1. A 5% cash discount gives the label "Cash Disc.5%(-)".
            If Dt.Tables("BillRptTable").Rows(0).Item("CashDiscAmount") > 0 Then CashDisc = 2 : CashDisc_Str = "Cash Disc." & Val(CashDisc_Per) & "%(-)" Else CashDisc = 1

            ' The member's name and address are read from the member master through the web
            ' connection. This happens only when the form number is a nonzero number, FType is M
            ' and the prefix is not W. Otherwise the party name comes from the bill row and the ID
            ' shown is the bill's FCode.
            If Val(STNFormNo) <> 0 And Trim(UCase(FType)) = "M" And Not Trim(UCase(PrefixBillNo)) = "W" Then
                ' Only the first matching member is used. If none matches, PDName and PADDRESS
                ' keep their empty defaults.
                Dim MemStr As String = "Select MemFirstName + ' ' + MemLastName as MemName,IsNull(Address1,'') as Address From M_MemberMaster Where IDNo='" & Replace(STNFormNo, "'", "''") & "'"

                MyWs.RetrData(Dt, "MemDtl", MemStr, WebDsnName, WebUserName, WebPassw)
                If Dt.Tables("MemDtl").Rows.Count > 0 Then
                    PDName = Dt.Tables("MemDtl").Rows(0).Item("MemName")
                    PADDRESS = Dt.Tables("MemDtl").Rows(0).Item("Address")
                End If
            Else
                PDName = Dt.Tables("BillRptTable").Rows(0).Item(Clm_PartyMstr_Dis)
                PADDRESS = ""
                STNFormNo = Dt.Tables("BillRptTable").Rows(0).Item("FCode")
            End If
            ' The ledger master is read for non-member bills. PartyNameWidGrpNm joins name and
            ' group, so party "Alpha" in group "North" gives "Alpha (North)". A party with no
            ' group gets an empty string, not the bare name.
            If FType <> "M" And FType <> "GC" Then
                Str = "Select Case When b.GroupName Is Null Then '' Else a.PartyName + ' ('+ b.GroupName+')' End As PartyNameWidGrpNm,* From M_LedgerMaster as a LEFT JOIN M_GroupMaster as b ON a.GroupId=b.GroupId WHERE PartyCode='" & Replace(IDNo, "'", "''") & "'"

                If PartyDs.Tables.Contains(Tbl_PartyMstr) = True Then PartyDs.Tables(Tbl_PartyMstr).Clear()
                MyWs.RetrData(PartyDs, Tbl_PartyMstr, Str, DsnName, UserName, Passw)
                If PartyDs.Tables(Tbl_PartyMstr).Rows.Count > 0 Then
                    If True Then
                        PCompName = PartyDs.Tables(Tbl_PartyMstr).Rows(0).Item("PartyNameWidGrpNm")
                    Else
                        PCompName = PartyDs.Tables(Tbl_PartyMstr).Rows(0).Item(Clm_PartyMstr_Dis)
                    End If

                    ' The party's first address line and TIN feed the PartyAdd and TinNo
                    ' parameters. The ledger MobileNo is kept in PartyStatev14 and printed as
                    ' CtNo.
                    PCompAdd = PartyDs.Tables(Tbl_PartyMstr).Rows(0).Item("Address1") : PSoldByTin = PartyDs.Tables(Tbl_PartyMstr).Rows(0).Item("TinNo")
                    PartyStatev14 = PartyDs.Tables(Tbl_PartyMstr).Rows(0).Item("MobileNo")
                End If
            End If

            ' PCompState holds the net payable in words and is passed as AmtInWords, not as a
            ' state.
            PCompState = AmountInWords(_NetPayable)

            ' The report class is chosen in this order: order bills, member bills (M/GC),
            ' stock-transfer bills (prefix S), and finally the PUC invoice for all others.
            If OrderType = "O" Then
                TaxPerV14_Str = Dt.Tables("BillRptTable").Rows(0).Item("TaxType")
                ' A TaxType of V labels the tax column as VAT. Any other value, including blank,
                ' labels it CST.
                If Trim(TaxPerV14_Str) = "V" Then TaxPerV14_Str = "VAT Tax(%)" Else TaxPerV14_Str = "CST Tax(%)"
                ' Get_TaxDetail is called before binding. The TaxPer_Str, TaxAmt_Str, Amount_Str
                ' and TotalAmt_Str values passed below are not assigned in this method.
                Get_TaxDetail(PrintBillNo, False, False, False)

                ReportObj = New RptBillAgnstStockiestOrder
            ElseIf FType = "M" Or FType = "GC" Then
                ' Member bills show the member block instead of a party block, so the party name
                ' and address are cleared.
                PCompName = "" : PCompAdd = ""
                ReportObj = New BillReporWithTaxNew
                ' For GC bills the customer's mobile number is appended to the ID line after fixed
                ' spacing.
                If FType = "GC" Then STNFormNo = STNFormNo & "                Contact No.: " & Trim(MobileNo)
            ElseIf True _
                And ((FType = "-1" And Trim(UCase(PrefixBillNo)) = "S") Or Trim(UCase(PrefixBillNo)) = "S") Then
                ReportObj = New RptWRBillrptforDepoNew
            Else
                ReportObj = New RptWRReportForPUCNew
                ' The PUC invoice heading depends on TaxType: F prints the 'C' form heading, and
                ' any other value prints plain INVOICE.
                PrintLotNo = Trim(Dt.Tables("BillRptTable").Rows(0).Item("TaxType"))

                If Trim(PrintLotNo) = "F" Then
                    InvTypeLabel14 = "INVOICE AGAINST 'C' FORM"
                Else
                    InvTypeLabel14 = "INVOICE"
                End If

            End If
            ' Binding must come before the parameters are set. Every SetParameterValue name below
            ' must exist in the chosen report, and a failure on any of them lands in the Catch.
            ReportObj.SetDataSource(Dt.Tables("BillRptTable"))
            If OrderType = "O" Then
                ReportObj.SetParameterValue("TaxPer_Str", TaxPer_Str)
                ReportObj.SetParameterValue("TaxAmt_Str", TaxAmt_Str)
                ReportObj.SetParameterValue("Amount_Str", Amount_Str)
                ReportObj.SetParameterValue("TotalAmt_Str", TotalAmt_Str)
                ReportObj.SetParameterValue("Taxtype", TaxPerV14_Str)
            End If

            ' CompName, CompAdd and the SoldBy fields are still blank for purchase bills at this
            ' point, so the report shows no seller.
            ReportObj.SetParameterValue("CompName", CompName) : ReportObj.SetParameterValue("CompAdd", CompAdd) : ReportObj.SetParameterValue("TinNo", SoldBy_TINNo)
            ReportObj.SetParameterValue(Clm_PartyMstr_Dis, PCompName)
            ReportObj.SetParameterValue("PartyAdd", PCompAdd) : ReportObj.SetParameterValue("AmtInWords", PCompState) : ReportObj.SetParameterValue("BillType", BillType)
            ReportObj.SetParameterValue("Remarks", _Remarks) : ReportObj.SetParameterValue("SoldPartyCIN", SoldBy_CINNo) : ReportObj.SetParameterValue("SoldByState", SoldBy_StateName)


            ' The report kind is recognised by comparing ToString with the assembly name plus the
            ' class name. These branches match only when ToString returns that qualified type
            ' name.
            If Not ReportObj.ToString = My.Application.Info.AssemblyName & ".RptWRReportForPUCNew" Then

                ReportObj.SetParameterValue("SoldByGroupId", LoginGroupId)
                ReportObj.SetParameterValue("CompRegOffAdd", RegOffAdd)
            End If

            If ReportObj.ToString = My.Application.Info.AssemblyName & ".RptWRReportForPUCNew" Then ReportObj.SetParameterValue("InvoiceHeader", InvTypeLabel14)

            If ReportObj.ToString = My.Application.Info.AssemblyName & ".RptWRBillrptforDepoNew" Then ReportObj.SetParameterValue("InvoiceHeader", LblStockTransNote)

            ' Member bills get the ID, member and BV parameters. All other bills get the party
            ' TIN, contact number, round-off and seller address instead.
            If FType = "M" Or FType = "GC" Then
                ReportObj.SetParameterValue("CompPANNo", CompPANNo)
                ReportObj.SetParameterValue("YearPrefix", FYearPrefix)

                ReportObj.SetParameterValue("IdNo", STNFormNo)
                ReportObj.SetParameterValue("DName", PDName)
                ReportObj.SetParameterValue("RptFlag", CashDisc)
                ReportObj.SetParameterValue("MemAdd", PADDRESS)
                ReportObj.SetParameterValue("CType", CashDisc_Str)
                ReportObj.SetParameterValue("STaxInfo", STaxInfoMsg)
                ReportObj.SetParameterValue("STaxNo", CompSTaxNo)

                ReportObj.SetParameterValue("IsReceive", InvTyp)

                ReportObj.SetParameterValue("Display", "Total B.V.")
                ReportObj.SetParameterValue("Display1", Obj_Txt_BV)
                ReportObj.SetParameterValue("Display2", "Net B.V.Value")
                ReportObj.SetParameterValue("RP", NetBvVal)

            Else
                ' GetRoProd is never changed from "N" in this method, so ItHasROProds_ is always
                ' "N" from here.
                ReportObj.SetParameterValue("ItHasROProds_", GetRoProd)

                ReportObj.SetParameterValue("CompTinNo", SoldBy_TINNo)
                ReportObj.SetParameterValue("TinNo", PSoldByTin)
                ReportObj.SetParameterValue("CtNo", PartyStatev14)
                ReportObj.SetParameterValue("RndOff", RndOff)
                ReportObj.SetParameterValue("SoldPartyTIN", SoldBy_TINNo)
                ReportObj.SetParameterValue("SoldByPartyAdd", SoldBy_FullAdd)
            End If

            Dim BankDtl As String = ""
            Dim Narration As String = ""
            ' BankDtl and Narration start empty and are passed to Get_PayModeDetail with the
            ' internal bill number before being set as parameters.
            Get_PayModeDetail(PrintBillNo, BankDtl, Narration, "Y")
            ReportObj.SetParameterValue("BankDetail", BankDtl)
            ReportObj.SetParameterValue("Narration", Narration)

            ' The deleted-bill caption is always passed empty by this method.
            Dim DeletedTxt As String = ""
            ReportObj.SetParameterValue("DeletedText", DeletedTxt)

            ' Show opens the viewer without waiting, so the seller fields below are restored as
            ' soon as the window appears, after all parameters have been set.
            Dim FrmReportViewer As New FrmReportViewer(ReportObj)

            FrmReportViewer.Text = FrmReportViewer.Text & " >> Bill No.: " & UserBillNo
            FrmReportViewer.Show()

            If IsPurchaseBill = True Then
                CompName = CompName_bu
                CompAdd = CompAdd_bu
                SoldBy_TINNo = SoldByTinNo_bu
                SoldBy_CINNo = SoldByCinNo_bu
                SoldBy_StateName = SoldByAreaName_bu
            End If
        Catch ex As Exception
            ' Any error while querying, binding or setting parameters shows its message. The
            ' purchase-bill seller fields are then restored, so later prints see the company
            ' details again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Print Bill..?")
            If IsPurchaseBill = True Then
                CompName = CompName_bu
                CompAdd = CompAdd_bu
                SoldBy_TINNo = SoldByTinNo_bu
                SoldBy_CINNo = SoldByCinNo_bu
                SoldBy_StateName = SoldByAreaName_bu
            End If

        End Try
    End Sub

End Module
