' Builds printouts for stored sales returns, purchase inwards (PI) and purchase orders, and loads
' the stocked batches of a product into a combo. Each print routine treats a session id of zero or
' less as the module's current FSessId, then reads its rows by SQL through MyWs.RetrData.
' Print_SaleReturn and Print_PurchaseOrder give the rows to a Crystal report. Print_PI only
' returns its query together with report settings packed into one '@'-joined string, then shows
' the main form's print panel. Print_SaleReturn and Print_PI write the Sql string shared outside
' these methods, so its old contents are lost after either call, while Print_PurchaseOrder uses a
' local one.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web
Imports System
Imports System.Runtime.InteropServices
Imports System.Data
Imports DevComponents.DotNetBar
Imports DevComponents.Editors.DateTimeAdv
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic.DateAndTime

Partial Module ModuleFun

#Region "Common Decleration Section"

    'TABLES NAME
    'COLUMN NAMES OF LOOKUPS

    '' 11/19/09 10:16 AM> If FSessId Change Then No Need to Change Dispatch Screen Code.....
    Public Sub Print_SaleReturn(ByVal SaleReturnNo_ As String, Optional ByVal PrintFSessId As Integer = 0)
        ' A session id of zero or less stands for "not given", so the module's current FSessId is
        ' used and callers can pass only the return number.
        If Val(PrintFSessId) <= 0 Then
            PrintFSessId = Val(ModuleFun.FSessId)
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim DS As New DataSet
        Dim RptSaleReturnFormat As New Object
        RptSaleReturnFormat = New Rpt_SaleReturnFormat
        If Trim(SaleReturnNo_) = "" Then
            Exit Sub
        End If
        Dim SellerAddress As String
        Dim CompFooterName As String
        Dim SellerCompName As String
        Dim LabelName As String
        Dim SellerTerm As String
        Dim SellerInfo As String
        Dim CustTinNo As String
        Dim PartyAdd As String = ""
        Dim RType, MemIDNo As String ''To Check RType And If RType P Then whether Entry By is the company or a stockist''
        Dim TaxTypeNm As String
        Dim TaxHead As String
        ' Placeholder TIN printed for the buyer; it is replaced only for party returns (RType P)
        ' whose cached TinNo is neither blank nor "0".
        CustTinNo = "00000000000" '' To Fill PartyTin No For Sold To''
        Dim CR() As DataRow
        Sql = ""
        LabelName = "SALE RETURN"
        '' HEADER INFO''
        SellerAddress = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd
        RType = ""
        TaxTypeNm = ""
        MemIDNo = ""
        TaxHead = ""
        Sql = ""
        Dim BillNo As Short = 1
        Dim BA As String
        ' Repeats the same select once per printed copy and chains the copies with UNION ALL, so
        ' every return line appears three times, tagged BillNo 1 to 3 with its copy label in
        ' PurchasedBy. For example, a return with 2 detail lines yields 6 rows.
        For BillNo = 1 To 3 Step 1
            If BillNo = 1 Then
                BA = "Original Copy"
            ElseIf BillNo = 2 Then
                BA = "Transporter Copy"
            Else
                BA = "Office Copy"
            End If
            BA = UCase(BA)
            ' Columns are aliased to the field names of a shared bill layout, so several carry
            ' other data: SpillIncome and BillId hold the detail SRId, Leg holds the return
            ' number, LegNo and ToDate hold the order, and both NetIncome and NetPayable are
            ' Amount plus TaxAmount.
            Sql += " Select " & BillNo & " as BillNo, '" & BA & "' as PurchasedBy,a.RType,a.EntryBy As SoldBy,a.EntryBy,IsNull(S.SNo,0) as CardNo,"
            Sql += "Case When (b.IsKit='N' And b.ProdType='P') OR (b.IsKit='Y') Then b.ProdId Else '' End as KitId,'' as BillType,"
            Sql += "b.SRId as SpillIncome,b.SRId as BillId,a.SReturnNo as Leg,a.OrderNo as LegNo,a.OrderDate as ToDate," ''SpillIncome= Bill ID''
            Sql += "'' as ScratchNo,'' as SponserIdNo,NULL as FromDate,'' as KitName,"
            Sql += "'' as Address,'' as CityName,0 as PinCode,a.ReturnDate as BillDate,a.ReturnBy as MemIdNo,"
            Sql += "a.ReturnByName As MemName,a.ReturnByName As SponserName,'' as PayMode,"
            Sql += "0 as ChDdNo, '' as ChDate, 0 as ChAmt, '' as BankName, '' as BranchName, b.ProdId as ProductId,b.ProductName, "
            Sql += "b.ReturnQty As Qty,b.ReturnQty As DisQty,b.Rate,b.Bv,b.BVValue,b.Tax,b.TaxAmount+b.Amount as NetIncome,b.RPValue,"
            Sql += "b.TaxAmount,b.TaxAmount as ChqAmt,b.Amount,b.Amount+b.TaxAmount as NetPayable,0 as ClsBal,"
            Sql += "0 as DirectIncome,b.TaxType,0 as Deduction,a.Remarks "
            Sql += "FROM TrnSalesReturnMain as a LEFT JOIN TrnSalesReturnDetail as b ON a.FSessId=b.FSessId AND a.SReturnNo=b.SReturnNo "

            Sql += "LEFT JOIN (Select Row_Number() Over(Order By SRId) as SNo,FSessId,SRId,SReturnNo From TrnSalesReturnDetail WHERE "
            Sql += "(IsKit='Y' OR ProdType='P') AND FSessId='" & Val(PrintFSessId) & "' AND SReturnNo='" & Replace(Trim(SaleReturnNo_), "'", "''") & "') as S ON b.SRId=S.SRId And b.SReturnNo=S.SReturnNo "
            Sql += "WHERE a.FSessId='" & Val(PrintFSessId) & "' And a.SReturnNo='" & Replace(Trim(SaleReturnNo_), "'", "''") & "' UNION ALL"
        Next
        ' Cuts the 9 letters of the last "UNION ALL", leaving only the space before them, so the
        ' final select ends cleanly.
        If Len(Sql) > 2 Then
            Sql = Sql.Substring(0, Len(Sql) - 9)
        End If
        If Sql = "" Then
            MsgBox("Sale Return Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
            Cursor.Current = Cursors.Default
            Exit Sub
        Else
            MyWs.RetrData(DS, "LoadSR", Sql, DsnName, UserName, Passw)
            ' The header is the left side of the joins, so a return number with no header in this
            ' session gives no rows.
            If DS.Tables("LoadSR").Rows.Count = 0 Then
                MsgBox("Sale Return Bill Not Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            Dim _GroupID As Integer = 0
            ''------------------------------------
            Dim EnterByCode As Object = ""
            Dim EntryByName As String = ""
            ''-------------------------------------
            If DS.Tables("LoadSR").Rows.Count > 0 Then
                ' The first row's RType picks where the buyer address comes from: P from the
                ' cached party master, D from the member master, and C from the customer master,
                ' with D and C both read through the web connection. Any other value leaves the
                ' address blank.
                RType = DS.Tables("LoadSR").Rows(0)("RType")
                MemIDNo = DS.Tables("LoadSR").Rows(0)("MemIDNo")
                If Trim(UCase(RType)) = "P" Then ''  If Party Then Check EntryBy (Company or Stockist) and Address ''
                    If Not (Trim(MemIDNo) = "") Then
                        Dim EntryRoom As String = ""
                        CR = Mstr_DS.Tables(Tbl_PartyMstr).Select("PartyCode='" & Trim(MemIDNo) & "'")
                        If CR.Length > 0 Then
                            EntryRoom = CR(0)("TinNo")
                            PartyAdd = CR(0)("Address1") & ", City: " & CR(0)(Clm_CityMstr_Dis) & " - " & _
                            CR(0)("PinCode") & " (" & CR(0)(Clm_StateMstr_Dis) & ")"
                        End If
                        If Not (Trim(EntryRoom) = "" Or Trim(EntryRoom) = "0") Then
                            CustTinNo = Trim(EntryRoom)
                        End If
                    End If
                ElseIf Trim(UCase(RType)) = "D" Then
                    Sql = "SELECT IsNull(a.Address1,'') + ', City: ' + IsNull(a.City,'') + ' - '  + Cast(IsNull(a.PinCode,0) as Varchar) + ', District: ' + IsNull(a.District,'') + ' (' + IsNull(b.StateName,'') + ') M.No.: ' + Cast(a.Mobl as Varchar) as FullAddress,IsNull(a.Address1,'') as Address1 FROM M_MemberMaster As a LEFT JOIN M_StateDivMaster As "
                    Sql += "b ON a.StateCode=b.StateCode WHERE a.IDNo='" & Replace(Trim(MemIDNo), "'", "''") & "'"
                    If DS.Tables.Contains("MemDtl") = True Then DS.Tables("MemDtl").Clear()
                    MyWs.RetrData(DS, "MemDtl", Sql, _
                                   WebDsnName, WebUserName, WebPassw)
                    If DS.Tables("MemDtl").Rows.Count > 0 Then
                        PartyAdd = DS.Tables("MemDtl").Rows(0)("FullAddress")
                    End If
                ElseIf Trim(UCase(RType)) = "C" Then
                    Sql = "SELECT CustAddress,Case When (ContactNo='0' OR ContactNo='') Then CustAddress Else CustAddress + ' M.No.: ' + Cast(ContactNo as Varchar) End as FullAddress,CustTIN,ContactNo FROM M_CustomerMaster As a WHERE a.CustCode='" & Replace(Trim(MemIDNo), "'", "''") & "'"
                    If DS.Tables.Contains("CustDtl") = True Then DS.Tables("CustDtl").Clear()
                    MyWs.RetrData(DS, "CustDtl", Sql, _
                                   WebDsnName, WebUserName, WebPassw)
                    If DS.Tables("CustDtl").Rows.Count > 0 Then
                        PartyAdd = DS.Tables("CustDtl").Rows(0)("FullAddress")
                    End If
                End If
                ' The tax heading follows the first row only: V prints as VAT, and every other
                ' code, blank included, prints as CST.
                TaxTypeNm = DS.Tables("LoadSR").Rows(0)("TaxType")
                If Trim(TaxTypeNm) = "V" Then
                    TaxHead = "VAT Tax(%)"
                Else
                    TaxHead = "CST Tax(%)"
                End If
                ' The party that entered the return decides the seller block, so its group,
                ' display name and address are taken from the cached party master.
                CR = Mstr_DS.Tables(Tbl_PartyMstr).Select("PartyCode='" & DS.Tables("LoadSR").Rows(0)("EntryBy") & "'")
                If CR.Length > 0 Then
                    _GroupID = CR(0)("GroupID")
                    EnterByCode = CR(0)(Clm_PartyMstr_Dis)
                    EntryByName = CR(0)("Address1") & ", City: " & CR(0)(Clm_CityMstr_Dis) & " - " & CR(0)("Pincode")
                End If
            End If
            ' If EntryBy is not in the party master, or its group is 0, the logged-in user's group
            ' and seller details are used instead.
            If _GroupID = 0 Then
                _GroupID = LoginGroupId
                EnterByCode = SoldBy_Name
                EntryByName = SoldBy_FullAdd
            End If
            ' For a stockist, the stockist is printed as seller and the company terms, footer and
            ' registered-office line are blanked. Otherwise the company is the seller, shown with
            ' the current seller's address.
            If _GroupID = GrpID_Stockiest Then
                SellerCompName = EnterByCode
                SellerInfo = EntryByName
                SellerTerm = ""
                CompFooterName = ""
                SellerAddress = ""
            Else
                SellerCompName = CompName
                SellerInfo = SoldBy_FullAdd
                SellerTerm = CompTerm
                CompFooterName = "For " & CompName
                SellerAddress = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd
            End If
            ' Names and values are two semicolon lists matched by position, with 21 entries each.
            ' SoldByName gets the empty slot after LabelName and SoldByAdd gets the seller
            ' address, so a new field must be added at the same position in both lists.
            Dim SellerCompInfo As String = "CompName;CompAdd;CompTinNo;CompCSTNo;CompPANNo;InvoiceType;" & _
                                         "SoldByName;SoldByAdd;CompRegOffAdd;CustTINNo;FooterCompName;CompTerm;TaxDetail;TaxPer_Str;TaxAmt_Str;Amount_Str;TotalAmt_Str;SoldByGroupId;SoldPartyCIN;TaxType;Address"
            ' Concatenation runs left to right, so Get_TaxDetail is called before TaxPer_Str,
            ' TaxAmt_Str, Amount_Str and TotalAmt_Str are read, the same order Print_PI uses.
            SellerInfo = SellerCompName & ";" & CompAdd & ";" & SoldBy_TINNo & ";" & SoldBy_CSTNo & ";" & SoldBy_PANNo & ";" & LabelName & ";;" & _
                         SellerInfo & ";" & SellerAddress & ";" & CustTinNo & ";" & CompFooterName & ";" & SellerTerm & ";" & Get_TaxDetail(Trim(SaleReturnNo_), True, False, False) & ";" & TaxPer_Str & ";" & TaxAmt_Str & ";" & _
                         Amount_Str & ";" & TotalAmt_Str & ";" & Trim(CStr(LoginGroupId)) & ";" & Trim(SoldBy_CINNo) & ";" & TaxHead & ";" & Trim(PartyAdd)
            ''Call Report Function with DataSet and Rpt_Form .rpt File 
            Call Print_DSReport(DS, "LoadSR", RptSaleReturnFormat, SellerCompInfo, SellerInfo, WebDsnName, WebUserName, WebPassw)
            Cursor.Current = Cursors.Default
        End If
    End Sub

    '' 11/19/09 10:16 AM> If FSessId Change Then No Need to Change Dispatch Screen Code.....
    Public Function Print_PI(ByVal PINo_ As String, Optional ByVal PrintFSessId As Integer = 0) As String
        If Val(PrintFSessId) <= 0 Then
            PrintFSessId = Val(ModuleFun.FSessId)
        End If
        Dim StrPIDetails As String
        Dim A As String = " And a.FSessId='" & Val(PrintFSessId) & "' And a.InwardNo='" & Replace(Trim(PINo_), "'", "''") & "'"
        ' Outside head office, only inwards booked by the current seller (SoldBy) match, so a
        ' number belonging to another branch returns no rows.
        If Not SoldByIsHO Then
            A += " And a.InwardBy='" & Replace(Trim(SoldBy), "'", "''") & "'"
        End If
        ' The comma join keeps only inwards that have detail lines, and the header totals repeat
        ' on every line. CGST and IGST amounts are aliased CVValue and BVValue, and each line's
        ' TaxAmt is the sum of TaxAmt, CGSTAmount and IGSTAmount.
        Sql = "Select a.OtherCharges as TotalLotDisc,a.FreightAmt as LotAmt,a.RefNo,a.InwardNo,a.RecvDate as InwardDate,a.SupplierCode,a.SupplierName,a.InwardForName + ' - ' + a.InwardFor as PartyName, " & _
              "a.Remarks,a.TotalAmt as TotalAmount,a.TotalTradeDiscount as TotalTradeDisc,a.TotalTaxAmt,a.CGSTAmount as CVValue,a.IGSTAmount as BVValue,a.TotalCashDiscount as CashDiscount,a.RndOff,a.NetPayable,a.UserName, " & _
              "b.ProdCode as ProdId,b.ProdName as ProductName,b.BatchNo,b.Barcode,b.Qty,b.MRP,b.SaleRate as Rate,b.TradeDiscount as TradeDisc, " & _
              "b.TradeAmount as TradeAmt,b.Amount,b.Tax,(b.TaxAmt+b.CGSTAmount+b.IGSTAmount)TaxAmt,b.TotalAmt " & _
              "From M_InwardMain as a,M_InwardDetail as b Where a.InwardNo = b.InwardNo And a.FSessId = b.FSessId " & A

        ' Called before the *_Str values are read into StrPIDetails; its return value is not used
        ' here.
        Call Get_TaxDetail(Trim(PINo_), False, True, False)
        ' TaxField starts with a semicolon so that it continues the CompName;CompAdd;CompTinNo
        ' list, giving 9 names that line up with the 9 values built below.
        Dim TaxField As String = ";TaxPer_Str;CGSTAmt_Str;SGSTAmt_Str;" & _
                                 "IGSTAmt_Str;Amount_Str;TotalAmt_Str"

        StrPIDetails = ";" & TaxPer_Str & ";" & CGSTAmt_Str & ";" & SGSTAmt_Str & ";" & _
                       IGSTAmt_Str & ";" & Amount_Str & ";" & TotalAmt_Str

        ' After the query the result holds four '@'-joined parts: the tag PrintPI, the parameter
        ' names, their values, and the tag PI.
        Sql += "@PrintPI"
        Sql += "@CompName;CompAdd;CompTinNo" & TaxField
        Sql += "@" & CompName & ";" & CompAdd & ";" & CompTinNo & StrPIDetails
        Sql += "@PI"
        Print_PI = Sql
        ' The string is only returned; this method itself just makes the main MDI form's print
        ' panel visible if it is hidden.
        Call FrmMDINew.Get_ActiveFormDtl(False, Nothing)
        If Not FrmMDINew.PnlPrint.Visible Then
            FrmMDINew.PnlPrint.Visible = True
        End If
    End Function
    ''' <summary>
    ''' Shows one purchase order in a report viewer, with company parameters and payment captions
    ''' set from the first row.
    ''' </summary>
    Public Sub Print_PurchaseOrder(ByVal PONo_ As String, Optional ByVal PrintFSessId As Integer = 0)
        If Val(PrintFSessId) <= 0 Then
            PrintFSessId = Val(ModuleFun.FSessId)
        End If
        Dim DS As New DataSet
        Dim DSChk As New DataSet
        Dim DS_Ref As New DataSet
        Dim RptPurchaseOrder As New Object
        Dim Sql As String

        ' Inner joins to the detail lines and to M_LedgerMaster through OrderBy mean that an order
        ' without lines, or whose OrderBy has no ledger entry, returns no rows and nothing is
        ' shown, with no message.
        Sql = "Select a.SuppCode,a.SuppName ,a.PartyName+' - ' + a.PartyCode as PartyName,a.RefNo," & _
              "a.OrderNo,a.OrderDate ,c.PartyName +' - ' + C.PartyCode as OrderByName," & _
              "b.ProdId,b.ProductName ,b.Qty,b.PRate as Rate2,b.MRP,b.Amount,a.TotalAmount as TotalAmt,a.TotalOrdQty as Val2," & _
              "a.Paymode,a.ChqNo as Fld2,a.ChqDate as Dt1,a.BankName as Fld1,a.ChqAmt as Val1 " & _
              "FROM TrnPurchaseOrderMain as a,TrnPurchaseOrderDetail as b, M_LedgerMaster as c " & _
              "WHERE a.OrderNO=b.OrderNO AND a.FSessId=b.FSessId AND a.OrderBy=c.PartyCode AND " & _
              "a.FSessId='" & Val(PrintFSessId) & "' AND a.OrderNO='" & Replace(Trim(PONo_), "'", "''") & "'"
        RptPurchaseOrder = New RptPurchaseOrder
        ' Rows are stored under the name TrnSalesReturnDetail, while SetDataSource reads through
        ' Tbl_TrnSalesReturnDetail, so that constant must name the same table.
        MyWs.RetrData(DS, "TrnSalesReturnDetail", Sql, DsnName, UserName, Passw)
        Dim SuppInfo As Object = ""
        Dim BusnAdd As String = ""

        If DS.Tables("TrnSalesReturnDetail").Rows.Count > 0 Then
            Dim ServerDate As DateTime = ModuleFun.ServerDate
            RptPurchaseOrder.SetDataSource(DS.Tables(Tbl_TrnSalesReturnDetail))
            RptPurchaseOrder.SetParameterValue("CompName", CompName)
            RptPurchaseOrder.SetParameterValue("CompAdd", CompAdd)
            RptPurchaseOrder.SetParameterValue("CompTinNo", CompTinNo)
            ' Payment captions follow the first row's pay mode, compared in upper case: Cheque,
            ' D.D., or anything else shown as a transaction.
            If DS.Tables("TrnSalesReturnDetail").Rows(0)(Clm_PayModeMstr_Dis).ToString.ToUpper = UCase("Cheque") Then
                RptPurchaseOrder.SetParameterValue("ChNo", "Cheque No.:")
                RptPurchaseOrder.SetParameterValue("ChDate", "Chq. Date:")
            ElseIf DS.Tables("TrnSalesReturnDetail").Rows(0)(Clm_PayModeMstr_Dis).ToString.ToUpper = "D.D." Then
                RptPurchaseOrder.SetParameterValue("ChNo", "D.D. No.:")
                RptPurchaseOrder.SetParameterValue("ChDate", "D.D. Date:")
            Else
                RptPurchaseOrder.SetParameterValue("ChNo", "Trans. No.:")
                RptPurchaseOrder.SetParameterValue("ChDate", "Trans. Date:")
            End If

            ' The viewer is opened modeless, so the method returns at once.
            Dim FrmInvShow As New FrmReportViewer(RptPurchaseOrder)
            FrmInvShow.Show()
        End If
    End Sub
    ''' <summary>
    ''' Lists the batches of one product that the current seller (SoldBy) still holds in stock,
    ''' filling either a plain combo or a FlexCell grid combo.
    ''' </summary>
    Public Function Fill_BatchCombo(ByVal ProdCode_ As String, ByVal Batch_Combo As ComboBox, _
                                   Optional ByVal OrderBy_E_ExpDt_A_AId_FIFO As String = "E", Optional ByVal Fill_GridCombo As Boolean = False, Optional ByRef GridNm As FlexCell.ComboBox = Nothing) As String
        Dim NsQury As String = ""
        Dim OrderBY As String = " ORDER BY a.ExpDate"
        Dim DS As New DataSet

        ' E sorts by expiry date, earliest first, and A sorts by AId. Any other value keeps the
        ' expiry order set above.
        If UCase(OrderBy_E_ExpDt_A_AId_FIFO) = "E" Then
            OrderBY = " ORDER BY a.ExpDate"
        ElseIf UCase(OrderBy_E_ExpDt_A_AId_FIFO) = "A" Then
            OrderBY = " ORDER BY a.AId"
        End If
        ' Distinct barcode rows are joined to the stock source named by
        ' FillBatch_ViewForCheckStock on product and batch code. Only rows with TotalQty above 0
        ' for this seller and product are kept.
        NsQury = "Select BatchNo,b.Qty,a.ExpDate From (Select Distinct AId,ProdId,BatchNo,ExpDate From M_BarCodeMaster)a,"
        NsQury += FillBatch_ViewForCheckStock & " as b WHERE a.ProdId=b.ProdId AND a.BatchNo=b.BatchCode AND b.TotalQty>0 AND b.PartyCode='" & Replace(Trim(SoldBy), "'", "''") & "' AND a.ProdId='" & Replace(Trim(ProdCode_), "'", "''") & "'" & OrderBY

        ' In combo mode the function returns a message when no batch exists and an empty string
        ' otherwise. In grid mode nothing is assigned, so it returns Nothing.
        If Not Fill_GridCombo Then
            Call Fill_ConditionalCombo(NsQury, "BatchNo", "BatchNo", Tbl_BarcodeMstr, Batch_Combo, False, "", "", "-- No Batch Found --", "", "", "")
            Dim FrmInfo As String = ""
            ' An empty result is detected from the placeholder text shown in the combo, so this
            ' text must match the one passed just above.
            If Batch_Combo.Text = "-- No Batch Found --" And True Then
                FrmInfo = """DUE TO STOCK NOT AVAILABLE."""
            End If
            Fill_BatchCombo = FrmInfo
        Else
            Call Fill_ConditionalGridCombo(NsQury, "BatchNo", "BatchNo", "FillGrdCmb", GridNm, False, "", "", "-- No Batch Found --")
        End If

    End Function

#End Region

End Module
