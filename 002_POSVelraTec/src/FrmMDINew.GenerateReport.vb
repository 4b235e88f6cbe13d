Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar

Partial Public Class FrmMDINew
    Inherits Office2007Form

    Public Sub Generate_Report(Optional ByVal ExportTo1Wrd2Excl3PDF As Int16 = 0, Optional ByVal FileNameWithPath As String = "", Optional ByVal WhereCond As String = "", Optional ByVal FormName As String = "")
        PnlPleaseWt.Visible = True
        LblPrintRpt.BorderStyle = BorderStyle.Fixed3D

        Me.Cursor = Cursors.WaitCursor

        WhereCond = Replace(WhereCond, "AStatus", "Status")

        If LCase(Trim(FormName)) = "frmpartymaster" Then
            GoTo LblPartyReport
        ElseIf LCase(Trim(FormName)) = "frmsuppliermaster" Then
            GoTo LblSupplierReport
        ElseIf LCase(Trim(FormName)) = "frmproductmaster" Then
            GoTo LblProductReport
        ElseIf Me.ActiveMdiChild Is Nothing OrElse Trim(Me.ActiveMdiChild.Name) = "" Then
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmcategorymaster" Then
            Sql = "Select CatId,CatName,Name,CatDescription,Remarks,ActiveStatus,Status,AStatus FROM(Select " & Top_Record & " CatId,CatName,CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,ActiveStatus,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,CatDescription,CatDescription As Remarks From M_CatMaster Where CatId>0) as a "
            RptHeading = "Category - Report"
            RptSubHeading = "Category Detail - Report."

            RptClmsString = "Category Name;Remarks"

            Print_3Cols_Report(Sql, RptHeading, RptClmsString, "CategoryReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmbankmaster" Then
            Sql = "Select BankCode,BankName,Name,Remarks,ActiveStatus,Status,AStatus FROM(Select " & Top_Record & " BankCode,BankName,BankName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,ActiveStatus,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Remarks From M_BankMaster Where BankCode>0) as a "
            RptHeading = "Bank - Report"
            RptSubHeading = "Bank Detail - Report."

            RptClmsString = "Bank Name;Remarks"

            Print_3Cols_Report(Sql, RptHeading, RptClmsString, "BankReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmstatemaster" Then
            Sql = "Select StateCode,StateName,Name,Remarks,ActiveStatus,Status,AStatus FROM(Select " & Top_Record & " StateCode,StateName,StateName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,ActiveStatus,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Remarks From M_StateDivMaster Where StateCode>0) as a "
            RptHeading = "State - Report"
            RptSubHeading = "State Detail - Report."

            RptClmsString = "State Name;Remarks"

            Print_3Cols_Report(Sql, RptHeading, RptClmsString, "StateReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmsubcategorymaster" Then
            Sql = "Select " & Top_Record & " GrpName,SubCatId,SubCatName,Name,Description,Remarks,ActiveStatus,Status,Status as AStatus FROM " & _
        "(Select b.SubCatId,a.CatName As GrpName,b.SubCatName,b.SubCatName As Name,b.Description,b.Description As Remarks,b.ActiveStatus,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_SubCatMaster As b Left Join M_CatMaster As a On a.CatId=b.CatId) as a "
            RptHeading = "Sub-Category - Report"
            RptSubHeading = "Sub-Category Detail - Report."

            RptClmsString = "Sub Category;Description;;Category: "

            Print_1Grp4Cols_Report(Sql, RptHeading, RptClmsString, "SubCatReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmcouriermaster" Then
            Sql = "Select CourierId,CourierName,Name,Remarks,ActiveStatus,Status,AStatus FROM(Select " & Top_Record & " CourierId,CourierName,CourierName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,ActiveStatus,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Remarks From M_CourierMaster Where CourierId>0) as a "
            RptHeading = "Courier - Report"
            RptSubHeading = "Courier Detail - Report."

            RptClmsString = "Courier Name;Remarks"

            Print_3Cols_Report(Sql, RptHeading, RptClmsString, "CourierReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmbarcodemaster" Then
            WhereCond = Replace(WhereCond, "Barcode", "d.Barcode")
            WhereCond = Replace(WhereCond, "BCode", "d.BCode")

            Sql = "Select " & Top_Record & " a.CatName,a.CatName as GrpName,b.ProdId,b.ProdId as Clm1,b.ProductName,b.ProductName as Clm2,IsNull(c.BatchNo,'') as BatchNo,IsNull(c.BatchNo,'') as Clm3,IsNull(d.BarcodeType,'') as BarcodeType,IsNull(d.BarcodeType,'') as Clm4,IsNull(d.Barcode,'') as Barcode,IsNull(d.Barcode,'') as Clm5,IsNull(d.MRP,0) as MRP,IsNull(d.MRP,0) as Clm6,IsNull(d.DP,0)as DP,IsNull(d.DP,0) as Clm7,IsNull(b.BV,0)as BV,IsNull(b.BV,0)as Clm8,IsNull(d.IsExpired,0)as IsExpired,Case When Upper(d.IsExpired)='Y' Then 'Yes' Else 'No' End as Clm9,IsNull(d.MfgDate,'')as MfgDate,IsNull(IsNull(Convert(Varchar,d.MfgDate,106),''),'')as Clm10,IsNull(d.ExpDate,'')as ExpDate,IsNull(IsNull(Convert(Varchar,d.ExpDate,106),''),'')as Clm11,Case When IsNull(d.ActiveStatus,'N')='Y' Then 'Active' Else 'Deactive' End As AStatus,Case When IsNull(d.ActiveStatus,'N')='Y' Then 'Active' Else 'Deactive' End As Clm12 FROM M_ProductMaster as b LEFT JOIN M_CatMaster as a ON b.CatId=a.CatId LEFT JOIN M_BatchMaster as c ON b.ProdId=c.ProdId LEFT JOIN M_BarcodeMaster as d ON b.ProdId=d.ProdId "
            RptHeading = "Batch/Barcode - Report"
            RptSubHeading = "Product Wise Batch/Barcode Detail - Report."
            RptClmsString = "ProdId;Product Name;BatchNo.;Barcd.Type;Barcode;MRP;DP;BV;IsExpired;Mfg.Date;Exp.Date;Status; Category: "
            Print_1Grp12Cols_Report(Sql, RptHeading, RptClmsString, "BarcodeReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmproductmaster" Then
LblProductReport:
            Sql = "Select " & Top_Record & " IsNull(b.CatName,'') as CatName,IsNull(b.CatName,'') as GrpName,IsNull(c.SubCatName,'') as SubCatName,IsNull(c.SubCatName,'') as GrpName2,a.ProdId,a.ProdId as Clm1,a.ProductName,a.ProductName as Clm2,IsNull(a.PurchaseRate,0) as PurchaseRate,IsNull(a.PurchaseRate,0) as Clm3,IsNull(a.MRP,0) as MRP,IsNull(a.MRP,0) as Clm4,IsNull(a.DP,0)as DP,IsNull(a.DP,0) as Clm5,IsNull(a.DP1,0)as DP1,IsNull(Cast(a.DP1 as Varchar),0)as Clm6,IsNull(a.BV,0)as BV,IsNull(Cast(a.BV as Varchar),0)as Clm7,IsNull(a.PV,0)as PV,IsNull(Cast(a.PV as Varchar),0)as Clm8,IsNull(a.RP,0)as RP,IsNull(Cast(a.RP as Varchar),0)as Clm9,IsNull(a.Discount,0)as Discount,IsNull(Cast(a.Discount as Varchar),0)as Clm10,IsNull(a.VDiscount,0)as VDiscount,IsNull(Cast(a.VDiscount as Varchar),0)as Clm11,IsNull(a.ProdCommssn,0)as ProdCommssn,IsNull(Cast(a.ProdCommssn as Varchar),0)as Clm12,Case When Upper(a.IsCardIssue)='Y' Then 'Yes' Else 'No' End as KitProd,Case When Upper(a.IsCardIssue)='Y' Then 'Yes' Else 'No' End as Clm13,Case When Upper(a.OnWebSite)='Y' Then 'Yes' Else 'No' End as OnWebSite,Case When Upper(a.OnWebSite)='Y' Then 'Yes' Else 'No' End as Clm14,Case When IsNull(a.ActiveStatus,'N')='Y' Then 'Active' Else 'Deactive' End As AStatus,Case When IsNull(a.ActiveStatus,'N')='Y' Then 'Active' Else 'Deactive' End As Clm15 FROM M_ProductMaster as a LEFT JOIN M_CatMaster as b ON a.CatId=b.CatId LEFT JOIN M_SubCatMaster as c ON a.SubCatId=c.SubCatId"
            RptHeading = "Product Detail - Report"
            RptSubHeading = "Product Detail - Report."

            RptClmsString = "ProdId.;Product Name;PurRate;MRP;DP;PCDP;" & Trim("B.V.") & ";" & Trim("P.V.") & ";" & Trim("R.P.") & ";Disc(%);" & Trim("VDisc.") & ";Comm(%);KitProd.;OnWebSite;Status; Category: ; Sub-Category: "

            Print_2Grp15Cols_Report(Sql, RptHeading, RptClmsString, "ProductReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmsubcategorymaster" Then
            Sql = "Select " & Top_Record & " GrpName,SubCatId,SubCatName,Name,Description,Remarks,ActiveStatus,Status,Status as AStatus FROM " & _
        "(Select b.SubCatId,a.CatName As GrpName,b.SubCatName,b.SubCatName As Name,b.Description,b.Description As Remarks,b.ActiveStatus,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_SubCatMaster As b Left Join M_CatMaster As a On a.CatId=b.CatId) as a "
            RptHeading = "Sub-Category - Report"
            RptSubHeading = "Sub-Category Detail - Report."

            RptClmsString = "Sub Category;Description;;Category: "

            Print_1Grp4Cols_Report(Sql, RptHeading, RptClmsString, "SubCatReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))

        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmusermaster" Then
            Dim Str1 As String = ""
            If SoldByIsHO = True Then
                Str1 = ""
            Else
                Str1 = " AND b.BranchCode='" & SoldBy & "' "
            End If

            Sql = "Select " & Top_Record & " GrpName,UserId,UserName,Name,Passw,PassDesc,Remarks,ActiveStatus,Status,Status as AStatus FROM (Select b.UserId,a.PartyName As GrpName,b.UserName,b.UserName As Name,'******' as Passw,'******' as PassDesc,b.Remarks,b.ActiveStatus,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From " & Trim("Inv_M_UserMaster") & " As b Left Join M_LedgerMaster As a On b.BranchCode=a.PartyCode " & Str1 & ") as a "
            RptHeading = "User - Report"
            RptSubHeading = "User Detail - Report."

            RptClmsString = "User Name;Password;Remarks;Branch Name: "

            Print_1Grp4Cols_Report(Sql, RptHeading, RptClmsString, "UserReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmcitymaster" Then
            Sql = "Select " & Top_Record & " GrpName,CityCode,CityName,Name,PassDesc,PinCode,Remarks,ActiveStatus,Status,Status as AStatus FROM (Select b.CityCode,a.StateName As GrpName,b.CityName,b.CityName As Name,Cast(b.PinCode as Varchar) as PinCode,Cast(b.PinCode as Varchar) as PassDesc,b.Remarks,b.ActiveStatus,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_CityStateMaster As b Left Join M_StateDivMaster As a On b.StateCode=a.StateCode ) as a "
            RptHeading = "City - Report"
            RptSubHeading = "City Detail - Report."

            RptClmsString = "City Name;PinCode;Remarks;State Name: "

            Print_1Grp4Cols_Report(Sql, RptHeading, RptClmsString, "CityReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmcompbankersmaster" Then
            Sql = "Select " & Top_Record & " GrpName,CBCode,BranchName,Name,AcNo,AccNo,IFSCCode,Remarks,ActiveStatus,Status,Status as AStatus FROM (Select b.CBCode,a.BankName As GrpName,b.BranchName,b.BranchName As Name,b.AcNo,b.AcNo as AccNo,b.IFSCCode,b.Remarks,b.ActiveStatus,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_CompBankersMaster As b Left Join M_BankMaster As a On b.BankCode=a.BankCode) as a "
            RptHeading = "Bank Branch - Report"
            RptSubHeading = "Bank Branch Detail - Report."

            RptClmsString = "Branch Name;Account No;IFSCCode;Remarks;Bank Name: "

            Print_1Grp5Cols_Report(Sql, RptHeading, RptClmsString, "CBBReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmcoupondiscountmaster" Then
            Sql = "Select " & Top_Record & " GrpName,Name,AccNo,IFSCCode,Remarks,ActiveStatus,Status,Status as AStatus FROM (Select IsNull(b.KitName,'') As GrpName,a.VValue,Cast(a.VValue as Varchar) As Name,a.MinAmt,Cast(a.MinAmt as Varchar) as AccNo,a.MaxDiscount,Cast(a.MaxDiscount as Varchar) as IFSCCode,a.Remarks,a.ActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_MaxDiscount a INNER JOIN M_KitUnitMaster as b ON a.PackageId=b.KitId) as a "
            RptHeading = "Coupon Discount - Report"
            RptSubHeading = "Coupon Discount Detail - Report."

            RptClmsString = "Voucher Value;Min.Bill Amt.;Max.Disc.Amt.;Remarks;Status: "

            Print_1Grp5Cols_Report(Sql, RptHeading, RptClmsString, "CDReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))

        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmtaxmaster" Then
            Sql = "SELECT " & Top_Record & " GrpName,StateName,Clm1,ProdId,Clm2,ProductName,StateCode,Clm3,MRP,Clm4,VatTax,STax,Clm5,CSTTax,Clm6,WithCForm,AValue,ActiveStatus,Clm7,Status FROM (Select b.ProdId as Clm1,b.ProdId,IsNull(b.ProductName,'No Product Found') as Clm2,IsNull(b.ProductName,'No Product Found') as ProductName,a.StateCode,IsNull(c.StateName,'No State Found') as GrpName,IsNull(c.StateName,'No State Found') as StateName,b.MRP as Clm3,b.MRP,a.VatTax as Clm4,a.VatTax,a.STax,a.CSTTax as Clm5,a.CSTTax,Cast(a.WithCForm as Varchar) as Clm6,Cast(a.WithCForm as Varchar) as WithCForm,a.AValue,a.ActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Clm7,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_TaxMaster as a LEFT JOIN M_ProductMaster as b ON a.ProdCode=b.ProdId LEFT JOIN M_StateDivMaster as C ON a.StateCode=c.StateCode) as a "
            RptHeading = "Tax - Report"
            RptSubHeading = "State Wise Tax Detail - Report."

            RptClmsString = "ProdId;Product Name;MRP;VAT;CST;WithCForm;Status;StateName :"

            Print_1Grp7Cols_Report(Sql, RptHeading, RptClmsString, "TaxReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmtransportmaster" Then
            Sql = "Select * From (Select " & Top_Record & " GroupId,GroupName as GrpName,GroupName as GrpName2,GroupName,PartyCode,PartyCode as Clm1,PartyName,PartyName as Clm2,Address1,Address1 as Clm3,Address2,Address2 as Clm4,Tehsil,Tehsil as Clm5,CityName,CityName as Clm6,Cast(PinCode as Varchar) as PinCode,Cast(PinCode as Varchar) as Clm7,StateName,StateName as Clm8,PhoneNo,PhoneNo as Clm9,Cast(MobileNo as Varchar) as MobileNo,Cast(MobileNo as Varchar) as Clm10,OnWebSite,OnWebSite as Clm11,ContactPerson,ContactPerson as Clm12,EMailAdd,EMailAdd as Clm13,Remarks,Remarks as Clm14,Status,Status as Clm15 From V#TransportDetail Where GroupId='" & Val(Grp_Tranport) & "') as a"
            RptHeading = "Transport Detail - Report"
            RptSubHeading = "Transport Detail - Report."

            RptClmsString = "Code;Name;Address1;;Tehsil;City;PinCode;State;Ph.No;M.No;Web-Site;C.Person;;Remarks;Status; Group: ; Sub-Group: "

            Print_2Grp15Cols_Report(Sql, RptHeading, RptClmsString, "TransportReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmsuppliermaster" Or LCase(Trim(FormName)) = "frmsuppliermaster" Then
LblSupplierReport:
            Sql = "Select * From (Select " & Top_Record & " GroupId,GroupName as GrpName,GroupName as GrpName2,GroupName,PartyCode,PartyCode as Clm1,PartyName,PartyName as Clm2,Address1,Address1 as Clm3,Address2,Address2 as Clm4,Tehsil,Tehsil as Clm5,CityName,CityName as Clm6,Cast(PinCode as Varchar) as PinCode,Cast(PinCode as Varchar) as Clm7,StateName,StateName as Clm8,PhoneNo,PhoneNo as Clm9,Cast(MobileNo as Varchar) as MobileNo,Cast(MobileNo as Varchar) as Clm10,GSTIN,GSTIN as Clm11,ContactPerson,ContactPerson as Clm12,EMailAdd,EMailAdd as Clm13,RegType,RegType as Clm14,Status,Status as Clm15 From V#PartyDetail Where GroupId='" & Val(GrpId_Supplr) & "') as a"
            RptHeading = "Supplier Detail - Report"
            RptSubHeading = "Supplier Detail - Report."

            RptClmsString = "Code;Name;Address1;Address2;Tehsil;City;PinCode;State;Ph.No;M.No;GSTIN;C.Person;EMail;Reg.Type;Status; Group: ; Sub-Group: "

            Print_2Grp15Cols_Report(Sql, RptHeading, RptClmsString, "SupplierReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmpartymaster" Or LCase(Trim(FormName)) = "frmpartymaster" Then
LblPartyReport:
            Sql = "Select * From (Select " & Top_Record & " GroupId,GroupName as GrpName,GroupName as GrpName2,GroupName,PartyCode,PartyCode as Clm1,PartyName,PartyName as Clm2,Address1,Address1 as Clm3,Address2,Address2 as Clm4,Tehsil,Tehsil as Clm5,CityName,CityName as Clm6,Cast(PinCode as Varchar) as PinCode,Cast(PinCode as Varchar) as Clm7,StateName,StateName as Clm8,PhoneNo,PhoneNo as Clm9,Cast(MobileNo as Varchar) as MobileNo,Cast(MobileNo as Varchar) as Clm10,GSTIN,GSTIN as Clm11,ContactPerson,ContactPerson as Clm12,EMailAdd,EMailAdd as Clm13,RegType,RegType as Clm14,Status,Status as Clm15 From V#PartyDetail Where GroupId Not In(" & Trim(GroupId_NotIn) & ")) as a"
            RptHeading = "Party Detail - Report"
            RptSubHeading = "Party Detail - Report."

            RptClmsString = "Code;Name;Address1;Address2;Tehsil;City;PinCode;State;Ph.No;M.No;GSTIN;C.Person;EMail;Reg.Type;Status; Group: ; Sub-Group: "

            Print_2Grp15Cols_Report(Sql, RptHeading, RptClmsString, "PartyReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))
        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmtaxcategorymaster" Then
            Sql = "Select TxId,TaxPrefix,Name,TaxType,Cast(TaxValue as varchar) as Pincode,Remarks,ActiveStatus,Status,AStatus FROM(Select " & Top_Record & " TxId,TaxPrefix,TaxType,TaxType As Name,TaxValue, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,ActiveStatus,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Description as Remarks From M_TaxCatMaster Where TxID>0) as a "
            RptHeading = "Tax Category- Report"
            RptSubHeading = "Tax Category Detail - Report."

            RptClmsString = "Tax Type;Tax Value;Description"

            Print_4Cols_Report(Sql, RptHeading, RptClmsString, "TaxReport", Trim(WhereCond), RptSubHeading, Val(TxtTopRcrds.Text), Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))

        ElseIf LCase(Trim(Me.ActiveMdiChild.Name)) = "frmrptpisummary" Then
            Print_ReportOption(Rpt_ParaString, False, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath))

        End If

        PnlPleaseWt.Visible = False
        LblPrintRpt.BorderStyle = BorderStyle.None

        Me.Cursor = Cursors.Default

    End Sub



End Class
