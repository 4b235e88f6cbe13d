' Builds SQL Server query text for printing GST invoices and HSN-wise sales summaries, and turns a
' bill's payment lines into printable text. Gen_GST_Invoice_Qry and Gen_HSNWiseSaleSummary_Qry
' only return a batch for the caller to run. Get_PayMode_String runs its own query through
' MyWs.RetrData and returns the joined text. All three double single quotes in their string
' arguments before splicing them into literals. The invoice and pay-mode builders switch to the
' TrnEdit* tables when Print_EditableBill is True. The module-level CompJurisdiction, DsnName,
' UserName and Passw values are read, never set.
Imports System.Data.OleDb

Imports System.Web
Imports System.Drawing.Color
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Metro

Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Partial Module ModuleFun

    ''' <summary>
    ''' Returns one IF/ELSE IF batch. When InvoiceType is 'V' it emits every detail row three times,
    ''' labelled 'Original for Recipient', 'Duplicate for Transporter' and 'Triplicate for
    ''' Supplier'. When it is 'S' it emits them twice, as 'Original for Recipient' and 'Duplicate
    ''' for Supplier'. Any other value matches neither branch, so the batch returns no result set.
    ''' The two branches return different column sets: only 'V' has SellerInfo1, TaxableValue and
    ''' the four charge columns. GrandTotal also differs, being header NetPayable in 'V' and line
    ''' NetAmount in 'S'.
    ''' </summary>
    Public Function Gen_GST_Invoice_Qry(ByVal InvoiceNo As String, ByVal InvoiceType As String, Optional ByVal Print_EditableBill As Boolean = False) As String

#Region "Variable Declaration"
        Dim Qry As String = ""
        ' These hold the live bill tables by default; the editable-bill block below swaps them for
        ' the edit copies before any SQL is built.
        Dim MainTbl As String = "TrnBillMain", DetailTbl As String = "TrnBillDetails", TotalPV_OR_TotalBV_Tag As String
        Dim RecAdrsWthGstinTag As String, RecAdrsTag As String, RecNameWthGstinTag As String, RecNameTag As String, SellerGSTINTag As String, TotalPV_OR_TotalBV_ValTag As String
        '============ Defining Merge Conditions and Tables for Seller and Buyer on the Basis of Editable or not Editable 
        SellerGSTINTag = ",'GSTIN : '+CASE WHEN (h.GSTRegDate IS NULL OR CAST(a.BillDate as Date)>=CAST(h.GSTRegDate as Date)) THEN IsNull(h.GSTIN,'') ELSE '' END SellerGSTIN"
        ' Builds the Str2/Val2 pair. BvTransfer 'P' gives 'Total P.V.' with a.PVValue; any other
        ' value, NULL included, gives 'Total B.V.' with a.BVValue. SellerGSTINTag above prints
        ' h.GSTIN only when the seller has no GSTRegDate or the bill is dated on or after it, and
        ' prints '' otherwise.
        TotalPV_OR_TotalBV_Tag = ",CASE WHEN a.BvTransfer='P' THEN 'Total P.V.' ELSE 'Total B.V.' END Str2"
        TotalPV_OR_TotalBV_ValTag = ",CASE WHEN a.BvTransfer='P' THEN a.PVValue ELSE a.BVValue END Val2"
        ' Appending the value column lets one splice after GrandTotal or InvoiceTotal add both
        ' columns; each part starts with its own comma for that reason.
        TotalPV_OR_TotalBV_Tag += TotalPV_OR_TotalBV_ValTag
        RecAdrsWthGstinTag = "IsNull(c.FullAddress,IsNull(f.FullAddress,IsNull(g.FullAddress,'')))"
        ' When the bill's FType is not 'M' or 'GC' and party g names a GSTINPartyCode, the
        ' recipient comes from that linked party i, falling back to g. Otherwise the chain is
        ' member c, then customer f, then party g, then ''. A NULL FType or NULL GSTINPartyCode
        ' makes the test unknown, so it takes the ELSE chain.
        RecAdrsWthGstinTag = " CASE WHEN a.FType NOT IN ('M','GC') AND g.GSTINPartyCode<>'' THEN IsNull(i.FullAddress,IsNull(g.FullAddress,'')) ELSE "
        ' The fragment carries its own alias and trailing comma because the next column is
        ' appended directly after it.
        RecAdrsWthGstinTag += " IsNull(c.FullAddress,IsNull(f.FullAddress,IsNull(g.FullAddress,''))) END as RecAddress,"

        ' This is the same fallback chain without the GSTIN-party redirection; the 'S' branch uses
        ' it for RecAddress.
        RecAdrsTag = " IsNull(c.FullAddress,IsNull(f.FullAddress,IsNull(g.FullAddress,''))) as RecAddress,"
        ' It has no alias or comma; each SELECT appends " as ConsAddress," after it.
        Dim ConsAdrsTag As String = "IsNull(c.FullAddress,IsNull(f.FullAddress,IsNull(g.FullAddress,'')))"

        ' This name uses the same condition as the recipient address, so name, address and
        ' RecGSTINNo all come from one party. The alias is appended where it is used.
        RecNameWthGstinTag = " CASE WHEN a.FType NOT IN ('M','GC') AND g.GSTINPartyCode<>'' THEN IsNull(i.PartyName,IsNull(g.PartyName,'')) ELSE "
        RecNameWthGstinTag += "IsNull(c.MemFirstName + '(IBC  ID: '+a.FCode+')',IsNull(f.CustName,IsNull(g.PartyName,''))) END "
        ' Under SQL Server's default null concatenation, a NULL MemFirstName or FCode makes the
        ' member text NULL, so the chain falls through to f.CustName and then g.PartyName.
        RecNameTag = "IsNull(c.MemFirstName + '(IBC  ID: '+a.FCode+')',IsNull(f.CustName,IsNull(g.PartyName,'')))"


        ' Edit bills store their own bill-to, ship-to and party name, so every recipient and
        ' consignee fragment is replaced by those columns. Receiver and consignee names become the
        ' same text. The g and i joins then feed only the GSTIN columns.
        If Print_EditableBill = True Then
            MainTbl = "TrnEditBillMain" : DetailTbl = "TrnEditBillDetails"
            ' It keeps the alias and trailing comma so it can be spliced where RecAdrsWthGstinTag
            ' and RecAdrsTag normally go.
            RecAdrsWthGstinTag = "a.BillToAdrs as RecAddress,"
            RecAdrsTag = RecAdrsWthGstinTag
            ConsAdrsTag = "a.ShipToAdrs"
            ' Only FType 'M' gets the ID suffix appended to the stored party name.
            RecNameWthGstinTag = "CASE WHEN a.FType='M' THEN a.PartyName + '(IBC  ID: '+a.FCode+')' ELSE a.PartyName END"
            RecNameTag = RecNameWthGstinTag
        End If
#End Region
        ' Quotes are doubled so the value can sit inside '...' literals. The later Trim calls in
        ' the WHERE clauses then have nothing left to trim.
        InvoiceNo = Replace(Trim(InvoiceNo), "'", "''")
        InvoiceType = Replace(InvoiceType, "'", "''")
        ' The branch is chosen on the caller's InvoiceType literal, not on the bill's stored
        ' a.InvoiceType. The copy count follows the argument, while the Str1 title follows the
        ' stored value. InvoiceType is not trimmed; a trailing space still matches under SQL
        ' Server's padded comparison, but a leading space matches neither branch.
        Qry = Qry & " IF '" & InvoiceType & "'='V'"
        Qry = Qry & " BEGIN"
        ' Seller columns come from party h, which is joined on a.SoldBy.
        Qry = Qry & " SELECT IsNull(h.PartyName,'')SellerName,IsNull(h.FullAddress,'') as SellerFullAddress" & SellerGSTINTag
        Qry = Qry & " ,'CIN : '+IsNull(h.NewFld1,'')SellerCIN,'PAN : '+IsNull(h.PANNo,'')SellerPAN"
        ' A bill sold by 'WR' or 'WRR23' prints the CompJurisdiction text in SellerInfo2; other
        ' sellers print their state name.
        Qry = Qry & " ,IsNull(h.StateName,'') SellerState,CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(h.StateName,'') END SellerInfo2,"
        ' Val1 is the line's running number among kit or 'P' lines from subquery S; other lines
        ' get 0. Date style 106 yields day, abbreviated month and year separated by spaces, which
        ' Replace turns into hyphens.
        Qry = Qry & " IsNull(S.SNo,0) as Val1,a.UserBillNo as InvoiceNo,Replace(Convert(Varchar,a.BillDate,106),' ','-') as InvoiceDate,'No' as TaxPayble,a.InvoiceType,"
        Qry = Qry & " CASE WHEN a.InvoiceType='V' THEN 'TAX INVOICE' WHEN a.InvoiceType='S' THEN 'BILL OF SUPPLY' ELSE '' END AS Str1,'Original for Recipient' as BillType,"
        Qry = Qry & " '' VehicleNo,'' SupplyDateTime,'' PlaceOfSupply,"
        ' This is the party linked through the seller's GSTINPartyCode, or '' when there is none.
        Qry = Qry & " IsNull(j.PartyName,'')SellerInfo1,"
        Qry = Qry & RecNameWthGstinTag & " As RecName,"
        Qry = Qry & RecAdrsWthGstinTag
        Qry = Qry & " CASE WHEN a.FType NOT IN ('M','GC') AND g.GSTINPartyCode<>'' THEN IsNull(i.GSTIN,IsNull(g.GSTIN,'')) ELSE "
        Qry = Qry & " IsNull(g.GSTIN,'') END RecGSTINNo,"
        Qry = Qry & RecNameTag & " As ConsName,"
        Qry = Qry & ConsAdrsTag & " as ConsAddress,"
        ' The consignee GSTIN always comes from party g, even when the recipient was redirected to
        ' party i.
        Qry = Qry & " IsNull(g.GSTIN,'')ConsGSTINNo,"
        ' Total and TaxableValue are both the line's NetAmount; Discount is reported separately
        ' and is not subtracted here.
        Qry = Qry & " b.ProductName,b.HSNCode,b.Qty as ProductQty,b.UOM,b.Rate as ProductRate,b.NetAmount as Total,b.Discount,b.NetAmount as TaxableValue,"
        Qry = Qry & " b.Tax as SGST_Rate,b.TaxAmount as SGST_Amount,b.CGST as CGST_Rate,b.CGSTAmount as CGST_Amount,b.IGST as IGST_Rate,b.IGSTAmount as IGST_Amount,"
        ' The header's NetPayable repeats on every detail row of the bill.
        Qry = Qry & " a.NetPayable as GrandTotal" & TotalPV_OR_TotalBV_Tag & ","
        Qry = Qry & " '' as ElectronicRefNo,'' as TermsCondition,'' as AuthoriserName,'' as AuthoriserDesignation,"
        ' The charge columns are constant 0, and InvoiceTotal repeats NetPayable.
        Qry = Qry & " 0 FreightCharges,0 LoadingCharges,0 InsuranceCharges,0 OtherCharges,a.NetPayable as InvoiceTotal"
        ' Every join is LEFT, so a bill with no detail rows still yields one row per copy with
        ' NULL product columns. The detail join matches on BillNo only, while S below also matches
        ' FSessId.
        Qry = Qry & " FROM " & MainTbl & " as a LEFT JOIN " & DetailTbl & " as b ON a.BillNo=b.BillNo LEFT JOIN V#MemberDetail as c ON a.FormNo=c.FormNo"
        Qry = Qry & " LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode"
        Qry = Qry & " LEFT JOIN V#CustomerDetail f ON a.FormNo=f.CustID "
        Qry = Qry & " LEFT JOIN V#PartyDetail g ON a.FCode=g.PartyCode "
        Qry = Qry & " LEFT JOIN V#PartyDetail h ON a.SoldBy=h.PartyCode "
        ' This numbers the kit or 'P' lines of this bill by BillId. For example, lines with BillId
        ' 10 (kit), 11 (neither) and 12 ('P') get SNo 1 and 2 for 10 and 12, and Val1 is 0 for 11.
        Qry = Qry & " LEFT JOIN (SELECT Row_Number() OVER(ORDER BY BillId) as SNo,BillId,FSessId,BillNo FROM " & DetailTbl & " WHERE (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(InvoiceNo) & "') as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And b.FSessId=S.FSessId"
        ' i is the party named by the buyer's GSTINPartyCode, and j is the party named by the
        ' seller's.
        Qry = Qry & " LEFT JOIN V#PartyDetail i ON g.GSTINPartyCode=i.PartyCode  "
        Qry = Qry & " LEFT JOIN V#PartyDetail j ON h.GSTINPartyCode=j.PartyCode  "
        Qry = Qry & " WHERE a.BillNo='" & Trim(InvoiceNo) & "'"

        ' UNION ALL takes column names from the first SELECT and pairs columns by position. Every
        ' copy must therefore keep the same column order and count, and any change here has to be
        ' repeated in all copies of this branch.
        Qry = Qry & " UNION ALL"
        Qry = Qry & " SELECT IsNull(h.PartyName,'')SellerName,IsNull(h.FullAddress,'') as SellerFullAddress" & SellerGSTINTag
        Qry = Qry & " ,'CIN : '+IsNull(h.NewFld1,'')SellerCIN,'PAN : '+IsNull(h.PANNo,'')SellerPAN"
        Qry = Qry & " ,IsNull(h.StateName,'')SellerState,CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(h.StateName,'') END SellerInfo2,"
        Qry = Qry & " IsNull(S.SNo,0) as Val1,a.UserBillNo as InvoiceNo,Replace(Convert(Varchar,a.BillDate,106),' ','-') as InvoiceDate,'No' as TaxPayble,a.InvoiceType,"
        ' This copy differs from the first only in its BillType label.
        Qry = Qry & " CASE WHEN a.InvoiceType='V' THEN 'TAX INVOICE' WHEN a.InvoiceType='S' THEN 'BILL OF SUPPLY' ELSE '' END AS Str1,'Duplicate for Transporter' as BillType,"
        Qry = Qry & " '' VehicleNo,'' SupplyDateTime,'' PlaceOfSupply,"
        Qry = Qry & " IsNull(j.PartyName,'')SellerInfo1,"
        Qry = Qry & RecNameWthGstinTag & " As RecName,"
        Qry = Qry & RecAdrsWthGstinTag
        Qry = Qry & " CASE WHEN a.FType NOT IN ('M','GC') AND g.GSTINPartyCode<>'' THEN IsNull(i.GSTIN,IsNull(g.GSTIN,'')) ELSE "
        Qry = Qry & " IsNull(g.GSTIN,'') END RecGSTINNo,"
        Qry = Qry & RecNameTag & " As ConsName,"
        Qry = Qry & ConsAdrsTag & " as ConsAddress,"
        Qry = Qry & " IsNull(g.GSTIN,'')ConsGSTINNo,"
        Qry = Qry & " b.ProductName,b.HSNCode,b.Qty as ProductQty,b.UOM,b.Rate as ProductRate,b.NetAmount as Total,b.Discount,b.NetAmount as TaxableValue,"
        Qry = Qry & " b.Tax as SGST_Rate,b.TaxAmount as SGST_Amount,b.CGST as CGST_Rate,b.CGSTAmount as CGST_Amount,b.IGST as IGST_Rate,b.IGSTAmount as IGST_Amount,"
        Qry = Qry & " a.NetPayable as GrandTotal" & TotalPV_OR_TotalBV_Tag & ","
        Qry = Qry & " '' as ElectronicRefNo,'' as TermsCondition,'' as AuthoriserName,'' as AuthoriserDesignation,"
        Qry = Qry & " 0 FreightCharges,0 LoadingCharges,0 InsuranceCharges,0 OtherCharges,a.NetPayable as InvoiceTotal"
        Qry = Qry & " FROM " & MainTbl & " as a LEFT JOIN " & DetailTbl & " as b ON a.BillNo=b.BillNo LEFT JOIN V#MemberDetail as c ON a.FormNo=c.FormNo       "
        Qry = Qry & " LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode"
        Qry = Qry & " LEFT JOIN V#CustomerDetail f ON a.FormNo=f.CustID "
        Qry = Qry & " LEFT JOIN V#PartyDetail g ON a.FCode=g.PartyCode "
        Qry = Qry & " LEFT JOIN V#PartyDetail h ON a.SoldBy=h.PartyCode "
        Qry = Qry & " LEFT JOIN (SELECT Row_Number() OVER(ORDER BY BillId) as SNo,BillId,FSessId,BillNo FROM " & DetailTbl & " WHERE (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(InvoiceNo) & "') as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And b.FSessId=S.FSessId"
        Qry = Qry & " LEFT JOIN V#PartyDetail i ON g.GSTINPartyCode=i.PartyCode  "
        Qry = Qry & " LEFT JOIN V#PartyDetail j ON h.GSTINPartyCode=j.PartyCode  "
        Qry = Qry & " WHERE a.BillNo='" & Trim(InvoiceNo) & "'"

        ' The third copy differs only in BillType.
        Qry = Qry & " UNION ALL"
        Qry = Qry & " SELECT IsNull(h.PartyName,'')SellerName,IsNull(h.FullAddress,'') as SellerFullAddress" & SellerGSTINTag
        Qry = Qry & " ,'CIN : '+IsNull(h.NewFld1,'')SellerCIN,'PAN : '+IsNull(h.PANNo,'')SellerPAN"
        Qry = Qry & " ,IsNull(h.StateName,'')SellerState,CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(h.StateName,'') END SellerInfo2,"
        Qry = Qry & " IsNull(S.SNo,0) as Val1,a.UserBillNo as InvoiceNo,Replace(Convert(Varchar,a.BillDate,106),' ','-') as InvoiceDate,'No' as TaxPayble,a.InvoiceType,"
        Qry = Qry & " CASE WHEN a.InvoiceType='V' THEN 'TAX INVOICE' WHEN a.InvoiceType='S' THEN 'BILL OF SUPPLY' ELSE '' END AS Str1,'Triplicate for Supplier' as BillType,"
        Qry = Qry & " '' VehicleNo,'' SupplyDateTime,'' PlaceOfSupply,"
        Qry = Qry & " IsNull(j.PartyName,'')SellerInfo1,"
        Qry = Qry & RecNameWthGstinTag & " As RecName,"
        Qry = Qry & RecAdrsWthGstinTag
        Qry = Qry & " CASE WHEN a.FType NOT IN ('M','GC') AND g.GSTINPartyCode<>'' THEN IsNull(i.GSTIN,IsNull(g.GSTIN,'')) ELSE "
        Qry = Qry & " IsNull(g.GSTIN,'') END RecGSTINNo,"
        Qry = Qry & RecNameTag & " As ConsName,"
        Qry = Qry & ConsAdrsTag & " as ConsAddress,"
        Qry = Qry & " IsNull(g.GSTIN,'')ConsGSTINNo,"
        Qry = Qry & " b.ProductName,b.HSNCode,b.Qty as ProductQty,b.UOM,b.Rate as ProductRate,b.NetAmount as Total,b.Discount,b.NetAmount as TaxableValue,"
        Qry = Qry & " b.Tax as SGST_Rate,b.TaxAmount as SGST_Amount,b.CGST as CGST_Rate,b.CGSTAmount as CGST_Amount,b.IGST as IGST_Rate,b.IGSTAmount as IGST_Amount,"
        Qry = Qry & " a.NetPayable as GrandTotal" & TotalPV_OR_TotalBV_Tag & ","
        Qry = Qry & " '' as ElectronicRefNo,'' as TermsCondition,'' as AuthoriserName,'' as AuthoriserDesignation,"
        Qry = Qry & " 0 FreightCharges,0 LoadingCharges,0 InsuranceCharges,0 OtherCharges,a.NetPayable as InvoiceTotal"
        Qry = Qry & " FROM " & MainTbl & " as a LEFT JOIN " & DetailTbl & " as b ON a.BillNo=b.BillNo LEFT JOIN V#MemberDetail as c ON a.FormNo=c.FormNo       "
        Qry = Qry & " LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode"
        Qry = Qry & " LEFT JOIN V#CustomerDetail f ON a.FormNo=f.CustID "
        Qry = Qry & " LEFT JOIN V#PartyDetail g ON a.FCode=g.PartyCode "
        Qry = Qry & " LEFT JOIN V#PartyDetail h ON a.SoldBy=h.PartyCode "
        Qry = Qry & " LEFT JOIN (SELECT Row_Number() OVER(ORDER BY BillId) as SNo,BillId,FSessId,BillNo FROM " & DetailTbl & " WHERE (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(InvoiceNo) & "') as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And b.FSessId=S.FSessId"
        Qry = Qry & " LEFT JOIN V#PartyDetail i ON g.GSTINPartyCode=i.PartyCode  "
        Qry = Qry & " LEFT JOIN V#PartyDetail j ON h.GSTINPartyCode=j.PartyCode  "
        Qry = Qry & " WHERE a.BillNo='" & Trim(InvoiceNo) & "'"

        Qry = Qry & " END"

        ' The 'S' branch has no i or j joins, so the recipient is never redirected through the
        ' GSTIN party, and it has no SellerInfo1 column.
        Qry = Qry & " ELSE IF '" & InvoiceType & "'='S'"
        Qry = Qry & " BEGIN"
        Qry = Qry & " SELECT IsNull(h.PartyName,'')SellerName,IsNull(h.FullAddress,'') as SellerFullAddress" & SellerGSTINTag
        Qry = Qry & " ,'CIN : '+IsNull(h.NewFld1,'')SellerCIN,'PAN : '+IsNull(h.PANNo,'')SellerPAN"
        Qry = Qry & " ,IsNull(h.StateName,'')SellerState,CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(h.StateName,'') END SellerInfo2,"
        Qry = Qry & " IsNull(S.SNo,0) as Val1,a.UserBillNo as InvoiceNo,Replace(Convert(Varchar,a.BillDate,106),' ','-') as InvoiceDate,'No' as TaxPayble,a.InvoiceType,"
        Qry = Qry & " CASE WHEN a.InvoiceType='V' THEN 'TAX INVOICE' WHEN a.InvoiceType='S' THEN 'BILL OF SUPPLY' ELSE '' END AS Str1,'Original for Recipient' as BillType,"
        Qry = Qry & " '' VehicleNo,'' SupplyDateTime,'' PlaceOfSupply,"
        Qry = Qry & RecNameTag & " As RecName,"
        Qry = Qry & RecAdrsTag
        ' In this branch RecGSTINNo always comes from party g.
        Qry = Qry & " IsNull(g.GSTIN,'')RecGSTINNo,"
        Qry = Qry & RecNameTag & " As ConsName,"
        Qry = Qry & ConsAdrsTag & " as ConsAddress,"
        Qry = Qry & " IsNull(g.GSTIN,'')ConsGSTINNo,"
        ' Here GrandTotal is the line's NetAmount. The header's NetPayable moves to InvoiceTotal
        ' on the next line.
        Qry = Qry & " b.ProductName,b.HSNCode,b.Qty as ProductQty,b.UOM,b.Rate as ProductRate,b.NetAmount as Total,b.Discount,b.NetAmount as GrandTotal,"
        Qry = Qry & " b.Tax as SGST_Rate,b.TaxAmount as SGST_Amount,b.CGST as CGST_Rate,b.CGSTAmount as CGST_Amount,b.IGST as IGST_Rate,b.IGSTAmount as IGST_Amount,"
        Qry = Qry & " a.NetPayable as InvoiceTotal" & TotalPV_OR_TotalBV_Tag & ","
        ' No trailing comma is needed here because this branch has no charge columns.
        Qry = Qry & " '' as ElectronicRefNo,'' as TermsCondition,'' as AuthoriserName,'' as AuthoriserDesignation"
        Qry = Qry & " FROM " & MainTbl & " as a LEFT JOIN " & DetailTbl & " as b ON a.BillNo=b.BillNo LEFT JOIN V#MemberDetail as c ON a.FormNo=c.FormNo       "
        Qry = Qry & " LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode"
        Qry = Qry & " LEFT JOIN V#CustomerDetail f ON a.FormNo=f.CustID "
        Qry = Qry & " LEFT JOIN V#PartyDetail g ON a.FCode=g.PartyCode "
        Qry = Qry & " LEFT JOIN V#PartyDetail h ON a.SoldBy=h.PartyCode "
        Qry = Qry & " LEFT JOIN (SELECT Row_Number() OVER(ORDER BY BillId) as SNo,BillId,FSessId,BillNo FROM " & DetailTbl & " WHERE (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(InvoiceNo) & "') as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And b.FSessId=S.FSessId"
        Qry = Qry & " WHERE a.BillNo='" & Trim(InvoiceNo) & "'"

        ' The second copy differs only in BillType; both SELECTs must keep identical columns for
        ' the UNION ALL.
        Qry = Qry & " UNION ALL"
        Qry = Qry & " SELECT IsNull(h.PartyName,'')SellerName,IsNull(h.FullAddress,'') as SellerFullAddress" & SellerGSTINTag
        Qry = Qry & " ,'CIN : '+IsNull(h.NewFld1,'')SellerCIN,'PAN : '+IsNull(h.PANNo,'')SellerPAN"
        Qry = Qry & " ,IsNull(h.StateName,'')SellerState,CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(h.StateName,'') END SellerInfo2,"
        Qry = Qry & " IsNull(S.SNo,0) as Val1,a.UserBillNo as InvoiceNo,Replace(Convert(Varchar,a.BillDate,106),' ','-') as InvoiceDate,'No' as TaxPayble,a.InvoiceType,"
        Qry = Qry & " CASE WHEN a.InvoiceType='V' THEN 'TAX INVOICE' WHEN a.InvoiceType='S' THEN 'BILL OF SUPPLY' ELSE '' END AS Str1,'Duplicate for Supplier' as BillType,"
        Qry = Qry & " '' VehicleNo,'' SupplyDateTime,'' PlaceOfSupply,"
        Qry = Qry & RecNameTag & " As RecName,"
        Qry = Qry & RecAdrsTag
        Qry = Qry & " IsNull(g.GSTIN,'')RecGSTINNo,"
        Qry = Qry & RecNameTag & " As ConsName,"
        Qry = Qry & ConsAdrsTag & " as ConsAddress,"
        Qry = Qry & " IsNull(g.GSTIN,'')ConsGSTINNo,"
        Qry = Qry & " b.ProductName,b.HSNCode,b.Qty as ProductQty,b.UOM,b.Rate as ProductRate,b.NetAmount as Total,b.Discount,b.NetAmount as GrandTotal,"
        Qry = Qry & " b.Tax as SGST_Rate,b.TaxAmount as SGST_Amount,b.CGST as CGST_Rate,b.CGSTAmount as CGST_Amount,b.IGST as IGST_Rate,b.IGSTAmount as IGST_Amount,"
        Qry = Qry & " a.NetPayable as InvoiceTotal" & TotalPV_OR_TotalBV_Tag & ","
        Qry = Qry & " '' as ElectronicRefNo,'' as TermsCondition,'' as AuthoriserName,'' as AuthoriserDesignation"
        Qry = Qry & " FROM " & MainTbl & " as a LEFT JOIN " & DetailTbl & " as b ON a.BillNo=b.BillNo LEFT JOIN V#MemberDetail as c ON a.FormNo=c.FormNo       "
        Qry = Qry & " LEFT JOIN M_StateDivMaster as d On c.StateCode=d.StateCode"
        Qry = Qry & " LEFT JOIN V#CustomerDetail f ON a.FormNo=f.CustID "
        Qry = Qry & " LEFT JOIN V#PartyDetail g ON a.FCode=g.PartyCode "
        Qry = Qry & " LEFT JOIN V#PartyDetail h ON a.SoldBy=h.PartyCode "
        Qry = Qry & " LEFT JOIN (SELECT Row_Number() OVER(ORDER BY BillId) as SNo,BillId,FSessId,BillNo FROM " & DetailTbl & " WHERE (IsKit='Y' OR ProdType='P') AND BillNo='" & Trim(InvoiceNo) & "') as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And b.FSessId=S.FSessId"
        Qry = Qry & " WHERE a.BillNo='" & Trim(InvoiceNo) & "'"
        ' There is no ELSE block, so an unmatched InvoiceType returns nothing.
        Qry = Qry & " END"

        ' The text is only returned; the caller executes it.
        Return Qry
    End Function

    ''' <summary>
    ''' Runs a query over the bill's active pay-mode rows and returns them two per line, each line
    ''' ending in vbCrLf. It returns "" when the bill has no active rows.
    ''' </summary>
    Private Function Get_PayMode_String(ByVal InvoiceNo As String, Optional ByVal Print_EditableBill As Boolean = False) As String
        Dim PayModeRet As String = ""
        Dim Ds As New DataSet
        Dim TblPayMode As String = "TrnPayModeDetail"
        Dim Qry As Object = ""
        Dim TableName As String = "GetPayModeStr"

        InvoiceNo = Replace(Trim(InvoiceNo), "'", "''")
        ' It reads the edit-bill pay-mode table when printing an editable bill, matching the
        ' tables used by Gen_GST_Invoice_Qry.
        If Print_EditableBill = True Then TblPayMode = "TrnEditPayModeDetail"
        ' IsNull keeps a left entry that has no partner on the right from turning the whole line
        ' into NULL.
        Qry &= " SELECT PaymodeStr+' '+IsNull(PaymodeStr1,'')PaymodeStr FROM "
        Qry &= " (SELECT Row_Number() Over(Order By SNo)RNo,* FROM (Select Row_Number() Over(Order By Paymode)SNo,FSessId,BillNo,PayMode,Amount,Cast(PayMode as Char(18))+': '+Cast(Amount as Char(11))PaymodeStr From " & TblPayMode & " Where ActiveStatus='Y' AND BillNo='" & Trim(InvoiceNo) & "')a WHERE  SNo%2 =1)a LEFT JOIN"
        Qry &= " (SELECT Row_Number() Over(Order By SNo)RNo,* FROM (Select Row_Number() Over(Order By Paymode)SNo,FSessId,BillNo,PayMode PayMode1,Amount Amount1,Cast(PayMode as Char(18))+': '+Cast(Amount as Char(11))PaymodeStr1 From " & TblPayMode & " Where ActiveStatus='Y' AND BillNo='" & Trim(InvoiceNo) & "')b WHERE  SNo%2 =0)b ON a.RNo=b.RNo"


        If Ds.Tables.Contains(TableName) Then Ds.Tables(TableName).Clear()
        ' The next line reads Ds.Tables(TableName), so this call has to leave a table of that name
        ' in Ds.
        MyWs.RetrData(Ds, TableName, Qry, DsnName, UserName, Passw)
        If Ds.Tables(TableName).Rows.Count > 0 Then
            For I As Integer = 0 To Ds.Tables(TableName).Rows.Count - 1
                ' Only the first column is used, and each line, including the last, gets a
                ' trailing line break.
                PayModeRet = PayModeRet & Ds.Tables(TableName).Rows(I)(0) & vbCrLf
            Next
        End If

        Return PayModeRet
    End Function

    ''' <summary>
    ''' Returns a batch that declares the filters as SQL variables, builds a query string from them,
    ''' and EXECs it. Sales lines are grouped by HSN code and, unless turned off, by bill and buyer,
    ''' followed by a TOTAL row. Only the live bill tables are read.
    ''' </summary>
    Public Function Gen_HSNWiseSaleSummary_Qry(ByVal FromDate As Date, ByVal ToDate As Date, Optional ByVal SoldBy As String = "", Optional ByVal BuyerCode As String = "", Optional ByVal SearchByBillNoHSNCode As String = "", _
                                               Optional ByVal InvoiceType As String = "", Optional ByVal ShowBillNBuyrDtl As String = "Y", Optional ByVal ShowDescNUQC As String = "Y") As String
        Dim Qry As String = ""
        If IsNothing(InvoiceType) = True Then InvoiceType = ""
        SoldBy = Replace(SoldBy, "'", "''") : BuyerCode = Replace(BuyerCode, "'", "''") : SearchByBillNoHSNCode = Replace(SearchByBillNoHSNCode, "'", "''")
        InvoiceType = Replace(InvoiceType, "'", "''") : ShowBillNBuyrDtl = Replace(ShowBillNBuyrDtl, "'", "''") : ShowDescNUQC = Replace(ShowDescNUQC, "'", "''")
        ' yyyy-MM-dd parses as Date regardless of the server's language setting.
        Qry += "DECLARE @FromDate as Date='" & Format(FromDate, "yyyy-MM-dd") & "'"
        Qry += " DECLARE @ToDate as Date='" & Format(ToDate, "yyyy-MM-dd") & "'"
        ' Assigning to these variables silently cuts longer values to the declared length, 30, 50
        ' or 1 characters.
        Qry += " DECLARE @SoldBy as Varchar(30)='" & SoldBy & "'"
        Qry += " DECLARE @BuyerCode as Varchar(30)='" & BuyerCode & "'"
        Qry += " DECLARE @SearchByBillNoHSNCode as Varchar(50)='" & SearchByBillNoHSNCode & "'"
        Qry += " DECLARE @InvoiceType as Char(1)='" & InvoiceType & "'"
        Qry += " DECLARE @ShowBillNBuyrDtl as Char(1)='" & ShowBillNBuyrDtl & "'"
        Qry += " DECLARE @ShowDescNUQC as Char(1)='" & ShowDescNUQC & "'"
        Qry += " DECLARE @Qry_ Varchar(MAX)=''"
        Qry += " DECLARE @Cond_ Varchar(1800)=''"
        ' The quotes are doubled because this text is later spliced into dynamic SQL. The trailing
        ' comma lets b.HSNCode follow directly.
        Qry += " DECLARE @BillNonBuyerClms_ Varchar(300)='a.UserBillNo as [Bill No.],REPLACE(CONVERT(varchar,a.BillDate,106),'' '',''-'')[Bill Date],a.FCode[Buyer Code],a.PartyName[Buyer Name],'"
        Qry += " DECLARE @GrpByBillNonBuyerClms_ Varchar(300)='a.UserBillNo,a.BillDate,a.FCode,a.PartyName,'"
        ' After unquoting, this yields ,''[Description],''[UQC], which are blank placeholder
        ' columns, not real data.
        Qry += " DECLARE @DescNUQCClms_ Varchar(300)=',''''[Description],''''[UQC]'"
        Qry += " DECLARE @OrderByClms_ Varchar(300)='a.UserBillNo,a.BillDate,b.HSNCode'"
        ' These blanks keep the TOTAL row's column count equal to the grouped rows when bill and
        ' buyer columns are shown.
        Qry += " DECLARE @BillNonBuyerClmsForTotal_ Varchar(300)='''''[Bill No.],''''[Bill Date],''''[Buyer Code],''''[Buyer Name],'"
        Qry += " DECLARE @DescNUQCClmsForTotal_ Varchar(300)=',''''[Description],''''[UQC]'"
        ' Each non-blank filter adds an AND clause, so all the given filters combine.
        Qry += " IF LTRIM(RTRIM(@BuyerCode))<>'' BEGIN SET @Cond_=' AND a.FCode='''+REPLACE(@BuyerCode,'''','''''')+'''' END"
        ' A single search value is matched against the internal BillNo, the UserBillNo and the
        ' HSNCode.
        Qry += " IF LTRIM(RTRIM(@SearchByBillNoHSNCode))<>'' BEGIN SET @Cond_+=' AND (a.BillNo='''+REPLACE(@SearchByBillNoHSNCode,'''','''''')+''' OR a.UserBillNo='''+REPLACE(@SearchByBillNoHSNCode,'''','''''')+''' OR b.HSNCode='''+REPLACE(@SearchByBillNoHSNCode,'''','''''')+''')' END"
        Qry += " IF LTRIM(RTRIM(@InvoiceType))<>'' BEGIN SET @Cond_+=' AND a.InvoiceType='''+REPLACE(@InvoiceType,'''','''''')+'''' END"
        Qry += " IF LTRIM(RTRIM(@SoldBy))<>'' BEGIN SET @Cond_+=' AND a.SoldBy='''+REPLACE(@SoldBy,'''','''''')+'''' END"
        ' Only 'N' turns the bill and buyer columns off. Their select, group and total lists are
        ' blanked together so the UNION ALL still lines up, and ordering falls back to HSN alone.
        Qry += " IF @ShowBillNBuyrDtl='N' BEGIN SET @BillNonBuyerClms_=''; SET @GrpByBillNonBuyerClms_='';SET @BillNonBuyerClmsForTotal_=''  SET @OrderByClms_='b.HSNCode' END "
        Qry += " IF @ShowDescNUQC='N' BEGIN SET @DescNUQCClms_=''; SET @DescNUQCClmsForTotal_='' END "
        ' Total Value adds taxable value, CGST, SGST (TaxAmount) and IGST. In grouped rows a tax
        ' column that is all NULL makes SUM NULL and the total NULL; the TOTAL row wraps each SUM
        ' in ISNULL.
        Qry += " SET @Qry_='SELECT * FROM (SELECT Row_Number()OVER(ORDER BY '+@OrderByClms_+')SNo,'+@BillNonBuyerClms_+'b.HSNCode[HSN/SAC]'+@DescNUQCClms_+',SUM(Qty)[Total Qty],"
        Qry += " SUM(b.NetAmount)+SUM(b.CGSTAmount)+Sum(b.TaxAmount)+SUM(b.IGSTAmount)[Total Value],SUM(b.NetAmount)[Taxable Value],"
        Qry += " SUM(b.CGSTAmount)[CGST Amount],Sum(b.TaxAmount)[SGST Amount],SUM(b.IGSTAmount)[IGST Amount]"
        ' The INNER JOIN on BillNo and FSessId drops bills that have no detail rows.
        Qry += " FROM TrnBillMain a INNER JOIN TrnBillDetails b ON a.BillNo=b.BillNo AND a.FSessId=b.FSessId"
        ' BETWEEN includes both end dates.
        Qry += " WHERE a.BillDate BETWEEN '''+Cast(@FromDate as Varchar)+''' AND '''+Cast(@ToDate as Varchar)+''''+@Cond_+'"
        ' The group list ends in a comma, or is empty, so b.HSNCode always follows it correctly.
        Qry += " GROUP BY '+@GrpByBillNonBuyerClms_+'b.HSNCode"
        Qry += " UNION ALL"
        ' The fixed SNo 99999999999 marks the TOTAL row.
        Qry += " SELECT 99999999999 SNo,'+@BillNonBuyerClmsForTotal_+'''TOTAL: ''[HSN/SAC]'+@DescNUQCClmsForTotal_+',ISNULL(SUM(Qty),0)[Total Qty],"
        Qry += " ISNULL(SUM(b.NetAmount),0)+ISNULL(SUM(b.CGSTAmount),0)+ISNULL(SUM(b.TaxAmount),0)+ISNULL(SUM(b.IGSTAmount),0)[Total Value],ISNULL(SUM(b.NetAmount),0)[Taxable Value],"
        Qry += " ISNULL(SUM(b.CGSTAmount),0)[CGST Amount],ISNULL(SUM(b.TaxAmount),0)[SGST Amount],ISNULL(SUM(b.IGSTAmount),0)[IGST Amount]"
        Qry += " FROM TrnBillMain a INNER JOIN TrnBillDetails b ON a.BillNo=b.BillNo AND a.FSessId=b.FSessId"
        Qry += " WHERE a.BillDate BETWEEN '''+Cast(@FromDate as Varchar)+''' AND '''+Cast(@ToDate as Varchar)+''''+@Cond_+')a'"
        ' The batch's result set is whatever this EXEC returns.
        Qry += " EXEC (@Qry_)"
        Return Qry
    End Function

End Module
