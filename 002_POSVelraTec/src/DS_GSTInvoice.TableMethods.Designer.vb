Option Strict Off
Option Explicit On

Partial Public Class DS_GSTInvoice
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGstinNo = New Global.System.Data.DataColumn("GstinNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGstinNo)
            Me.columnTaxPayble = New Global.System.Data.DataColumn("TaxPayble", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxPayble)
            Me.columnInvoiceNo = New Global.System.Data.DataColumn("InvoiceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNo)
            Me.columnInvoiceDate = New Global.System.Data.DataColumn("InvoiceDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDate)
            Me.columnVehicleNo = New Global.System.Data.DataColumn("VehicleNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleNo)
            Me.columnSupplyDateTime = New Global.System.Data.DataColumn("SupplyDateTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplyDateTime)
            Me.columnPlaceofSupply = New Global.System.Data.DataColumn("PlaceofSupply", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlaceofSupply)
            Me.columnRecName = New Global.System.Data.DataColumn("RecName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecName)
            Me.columnRecAddress = New Global.System.Data.DataColumn("RecAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecAddress)
            Me.columnRecState = New Global.System.Data.DataColumn("RecState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecState)
            Me.columnRecStateCode = New Global.System.Data.DataColumn("RecStateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecStateCode)
            Me.columnRecGstinNo = New Global.System.Data.DataColumn("RecGstinNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecGstinNo)
            Me.columnConsName = New Global.System.Data.DataColumn("ConsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsName)
            Me.columnConsAddress = New Global.System.Data.DataColumn("ConsAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsAddress)
            Me.columnConsState = New Global.System.Data.DataColumn("ConsState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsState)
            Me.columnConsStateCode = New Global.System.Data.DataColumn("ConsStateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsStateCode)
            Me.columnConsGstingNo = New Global.System.Data.DataColumn("ConsGstingNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsGstingNo)
            Me.columnProductName = New Global.System.Data.DataColumn("ProductName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductName)
            Me.columnHSNCode = New Global.System.Data.DataColumn("HSNCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHSNCode)
            Me.columnProductQty = New Global.System.Data.DataColumn("ProductQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductQty)
            Me.columnUOM = New Global.System.Data.DataColumn("UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM)
            Me.columnProductRate = New Global.System.Data.DataColumn("ProductRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductRate)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnTaxableValue = New Global.System.Data.DataColumn("TaxableValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxableValue)
            Me.columnCGST_Rate = New Global.System.Data.DataColumn("CGST_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGST_Rate)
            Me.columnCGST_Amount = New Global.System.Data.DataColumn("CGST_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGST_Amount)
            Me.columnSGST_Rate = New Global.System.Data.DataColumn("SGST_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSGST_Rate)
            Me.columnSGST_Amount = New Global.System.Data.DataColumn("SGST_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSGST_Amount)
            Me.columnIGST_Rate = New Global.System.Data.DataColumn("IGST_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIGST_Rate)
            Me.columnIGST_Amount = New Global.System.Data.DataColumn("IGST_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIGST_Amount)
            Me.columnGrandTotal = New Global.System.Data.DataColumn("GrandTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrandTotal)
            Me.columnFreightCharges = New Global.System.Data.DataColumn("FreightCharges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightCharges)
            Me.columnLoadingCharges = New Global.System.Data.DataColumn("LoadingCharges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoadingCharges)
            Me.columnInsuranceCharges = New Global.System.Data.DataColumn("InsuranceCharges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsuranceCharges)
            Me.columnOtherCharges = New Global.System.Data.DataColumn("OtherCharges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherCharges)
            Me.columnInvoiceTotal = New Global.System.Data.DataColumn("InvoiceTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceTotal)
            Me.columnCertifiedBy = New Global.System.Data.DataColumn("CertifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertifiedBy)
            Me.columnElectronicRefNo = New Global.System.Data.DataColumn("ElectronicRefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnElectronicRefNo)
            Me.columnTermsCondition = New Global.System.Data.DataColumn("TermsCondition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermsCondition)
            Me.columnAuthoriserName = New Global.System.Data.DataColumn("AuthoriserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuthoriserName)
            Me.columnAuthoriserDesignation = New Global.System.Data.DataColumn("AuthoriserDesignation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuthoriserDesignation)
            Me.columnStr7 = New Global.System.Data.DataColumn("Str7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr7)
            Me.columnStr6 = New Global.System.Data.DataColumn("Str6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr6)
            Me.columnStr5 = New Global.System.Data.DataColumn("Str5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr5)
            Me.columnStr4 = New Global.System.Data.DataColumn("Str4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr4)
            Me.columnStr3 = New Global.System.Data.DataColumn("Str3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr3)
            Me.columnStr2 = New Global.System.Data.DataColumn("Str2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr2)
            Me.columnStr1 = New Global.System.Data.DataColumn("Str1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr1)
            Me.columnStr8 = New Global.System.Data.DataColumn("Str8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr8)
            Me.columnVal7 = New Global.System.Data.DataColumn("Val7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal7)
            Me.columnVal6 = New Global.System.Data.DataColumn("Val6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal6)
            Me.columnVal5 = New Global.System.Data.DataColumn("Val5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal5)
            Me.columnVal4 = New Global.System.Data.DataColumn("Val4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal4)
            Me.columnVal3 = New Global.System.Data.DataColumn("Val3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal3)
            Me.columnVal2 = New Global.System.Data.DataColumn("Val2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal2)
            Me.columnVal1 = New Global.System.Data.DataColumn("Val1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal1)
            Me.columnVal8 = New Global.System.Data.DataColumn("Val8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal8)
            Me.columnDt6 = New Global.System.Data.DataColumn("Dt6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt6)
            Me.columnDt5 = New Global.System.Data.DataColumn("Dt5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt5)
            Me.columnDt4 = New Global.System.Data.DataColumn("Dt4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt4)
            Me.columnDt3 = New Global.System.Data.DataColumn("Dt3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt3)
            Me.columnDt2 = New Global.System.Data.DataColumn("Dt2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt2)
            Me.columnDt1 = New Global.System.Data.DataColumn("Dt1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt1)
            Me.columnDt7 = New Global.System.Data.DataColumn("Dt7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt7)
            Me.columnDt8 = New Global.System.Data.DataColumn("Dt8", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt8)
            Me.columnBillType = New Global.System.Data.DataColumn("BillType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillType)
            Me.columnSellerCode = New Global.System.Data.DataColumn("SellerCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerCode)
            Me.columnSellerName = New Global.System.Data.DataColumn("SellerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerName)
            Me.columnSellerAddress = New Global.System.Data.DataColumn("SellerAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerAddress)
            Me.columnSellerFullAddress = New Global.System.Data.DataColumn("SellerFullAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerFullAddress)
            Me.columnSellerState = New Global.System.Data.DataColumn("SellerState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerState)
            Me.columnSellerStateCode = New Global.System.Data.DataColumn("SellerStateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerStateCode)
            Me.columnSellerDistrict = New Global.System.Data.DataColumn("SellerDistrict", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerDistrict)
            Me.columnSellerCity = New Global.System.Data.DataColumn("SellerCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerCity)
            Me.columnSellerMNo = New Global.System.Data.DataColumn("SellerMNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerMNo)
            Me.columnSellerMailId = New Global.System.Data.DataColumn("SellerMailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerMailId)
            Me.columnSellerGSTIN = New Global.System.Data.DataColumn("SellerGSTIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerGSTIN)
            Me.columnSellerCIN = New Global.System.Data.DataColumn("SellerCIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerCIN)
            Me.columnSellerPAN = New Global.System.Data.DataColumn("SellerPAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerPAN)
            Me.columnSellerPinCode = New Global.System.Data.DataColumn("SellerPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerPinCode)
            Me.columnSellerGroupName = New Global.System.Data.DataColumn("SellerGroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerGroupName)
            Me.columnSellerInfo1 = New Global.System.Data.DataColumn("SellerInfo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo1)
            Me.columnSellerInfo2 = New Global.System.Data.DataColumn("SellerInfo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo2)
            Me.columnSellerInfo3 = New Global.System.Data.DataColumn("SellerInfo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo3)
            Me.columnSellerInfo4 = New Global.System.Data.DataColumn("SellerInfo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo4)
            Me.columnSellerInfo5 = New Global.System.Data.DataColumn("SellerInfo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo5)
            Me.columnSellerInfo6 = New Global.System.Data.DataColumn("SellerInfo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellerInfo6)
            Me.columnVal9 = New Global.System.Data.DataColumn("Val9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal9)
            Me.columnVal10 = New Global.System.Data.DataColumn("Val10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal10)
            Me.columnVal11 = New Global.System.Data.DataColumn("Val11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal11)
            Me.columnVal12 = New Global.System.Data.DataColumn("Val12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal12)
            Me.columnVal13 = New Global.System.Data.DataColumn("Val13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal13)
            Me.columnVal14 = New Global.System.Data.DataColumn("Val14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal14)
            Me.columnVal15 = New Global.System.Data.DataColumn("Val15", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal15)
            Me.columnVal16 = New Global.System.Data.DataColumn("Val16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal16)
            Me.columnStr9 = New Global.System.Data.DataColumn("Str9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr9)
            Me.columnStr10 = New Global.System.Data.DataColumn("Str10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr10)
            Me.columnStr11 = New Global.System.Data.DataColumn("Str11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr11)
            Me.columnStr12 = New Global.System.Data.DataColumn("Str12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr12)
            Me.columnStr13 = New Global.System.Data.DataColumn("Str13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr13)
            Me.columnStr14 = New Global.System.Data.DataColumn("Str14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr14)
            Me.columnStr15 = New Global.System.Data.DataColumn("Str15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr15)
            Me.columnStr16 = New Global.System.Data.DataColumn("Str16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr16)
            Me.columnStr17 = New Global.System.Data.DataColumn("Str17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr17)
            Me.columnStr18 = New Global.System.Data.DataColumn("Str18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr18)
            Me.columnStr19 = New Global.System.Data.DataColumn("Str19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr19)
            Me.columnStr20 = New Global.System.Data.DataColumn("Str20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr20)
            Me.columnFType = New Global.System.Data.DataColumn("FType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFType)
            Me.columnIsReceive = New Global.System.Data.DataColumn("IsReceive", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsReceive)
            Me.columnInvoiceType = New Global.System.Data.DataColumn("InvoiceType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceType)
            Me.columnIsKit = New Global.System.Data.DataColumn("IsKit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsKit)
            Me.columnProdType = New Global.System.Data.DataColumn("ProdType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdType)
            Me.columnPacking = New Global.System.Data.DataColumn("Packing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPacking)
            Me.columnBatchNo = New Global.System.Data.DataColumn("BatchNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchNo)
            Me.columnBarcode = New Global.System.Data.DataColumn("Barcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcode)
            Me.columnMfgDt = New Global.System.Data.DataColumn("MfgDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMfgDt)
            Me.columnExpDt = New Global.System.Data.DataColumn("ExpDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpDt)
            Me.columnIsExp = New Global.System.Data.DataColumn("IsExp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsExp)
            Me.columnTaxType = New Global.System.Data.DataColumn("TaxType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxType)
            Me.columnBV = New Global.System.Data.DataColumn("BV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBV)
            Me.columnBVValue = New Global.System.Data.DataColumn("BVValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBVValue)
            Me.columnTotalBV = New Global.System.Data.DataColumn("TotalBV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalBV)
            Me.columnRP = New Global.System.Data.DataColumn("RP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRP)
            Me.columnRPValue = New Global.System.Data.DataColumn("RPValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPValue)
            Me.columnTotalRP = New Global.System.Data.DataColumn("TotalRP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalRP)
            Me.columnPV = New Global.System.Data.DataColumn("PV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPV)
            Me.columnPVValue = New Global.System.Data.DataColumn("PVValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPVValue)
            Me.columnTotalPV = New Global.System.Data.DataColumn("TotalPV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPV)
            Me.columnCashDiscPer = New Global.System.Data.DataColumn("CashDiscPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashDiscPer)
            Me.columnCashDiscAmt = New Global.System.Data.DataColumn("CashDiscAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashDiscAmt)
            Me.columnTradeDiscPer = New Global.System.Data.DataColumn("TradeDiscPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTradeDiscPer)
            Me.columnTradeDiscAmt = New Global.System.Data.DataColumn("TradeDiscAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTradeDiscAmt)
            Me.columnFlatDiscPer = New Global.System.Data.DataColumn("FlatDiscPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlatDiscPer)
            Me.columnFlatDiscAmt = New Global.System.Data.DataColumn("FlatDiscAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlatDiscAmt)
            Me.columnTotalTradeDisc = New Global.System.Data.DataColumn("TotalTradeDisc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTradeDisc)
            Me.columnTotalFlatDisc = New Global.System.Data.DataColumn("TotalFlatDisc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFlatDisc)
            Me.columnTotalDiscount = New Global.System.Data.DataColumn("TotalDiscount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDiscount)
            Me.columnProductName.Caption = "DataColumn15"
            Me.columnHSNCode.Caption = "DataColumn15"
            Me.columnProductQty.Caption = "DataColumn15"
            Me.columnUOM.Caption = "DataColumn15"
            Me.columnProductRate.Caption = "DataColumn15"
            Me.columnTotal.Caption = "DataColumn15"
            Me.columnDiscount.Caption = "DataColumn15"
            Me.columnTaxableValue.Caption = "DataColumn15"
            Me.columnCGST_Rate.Caption = "DataColumn15"
            Me.columnCGST_Amount.Caption = "DataColumn15"
            Me.columnSGST_Rate.Caption = "DataColumn15"
            Me.columnSGST_Amount.Caption = "DataColumn15"
            Me.columnIGST_Rate.Caption = "DataColumn15"
            Me.columnIGST_Amount.Caption = "DataColumn15"
            Me.columnGrandTotal.Caption = "DataColumn15"
            Me.columnFreightCharges.Caption = "DataColumn15"
            Me.columnLoadingCharges.Caption = "DataColumn15"
            Me.columnInsuranceCharges.Caption = "DataColumn15"
            Me.columnOtherCharges.Caption = "DataColumn15"
            Me.columnInvoiceTotal.Caption = "DataColumn15"
            Me.columnCertifiedBy.Caption = "DataColumn15"
            Me.columnElectronicRefNo.Caption = "DataColumn15"
            Me.columnTermsCondition.Caption = "DataColumn15"
            Me.columnAuthoriserName.Caption = "DataColumn15"
            Me.columnAuthoriserDesignation.Caption = "DataColumn15"
            Me.columnStr7.Caption = "Str"
            Me.columnStr6.Caption = "Str"
            Me.columnStr5.Caption = "Str"
            Me.columnStr4.Caption = "Str"
            Me.columnStr3.Caption = "Str"
            Me.columnStr2.Caption = "Str"
            Me.columnStr1.Caption = "Str"
            Me.columnVal7.Caption = "Val"
            Me.columnVal6.Caption = "Val"
            Me.columnVal5.Caption = "Val"
            Me.columnVal4.Caption = "Val"
            Me.columnVal3.Caption = "Val"
            Me.columnVal2.Caption = "Val"
            Me.columnVal1.Caption = "Val"
            Me.columnDt6.Caption = "Dt"
            Me.columnDt5.Caption = "Dt"
            Me.columnDt4.Caption = "Dt"
            Me.columnDt3.Caption = "Dt"
            Me.columnDt2.Caption = "Dt"
            Me.columnDt1.Caption = "Dt"
            Me.columnDt7.Caption = "Dt"
            Me.ExtendedProperties.Add("Generator_RowClassName", "TableRow")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "TableRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "TableRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "TableDataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "Table")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tableTable")
            Me.ExtendedProperties.Add("Generator_UserTableName", "Table")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTableRow() As TableRow
            Return CType(Me.NewRow,TableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TableRowChanged(Me, New TableRowChangeEvent(CType(e.Row,TableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TableRowChanging(Me, New TableRowChangeEvent(CType(e.Row,TableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TableRowDeleted(Me, New TableRowChangeEvent(CType(e.Row,TableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TableRowDeleting(Me, New TableRowChangeEvent(CType(e.Row,TableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTableRow(ByVal row As TableRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
