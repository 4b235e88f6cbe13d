Option Strict Off
Option Explicit On

Partial Public Class DS_GSTInvoice
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerFullAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerFullAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerStateCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerStateCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerDistrictColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerDistrict
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerMNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerMNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerMailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerMailId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerGSTINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerGSTIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerCINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerCIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerPANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerPAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerPinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerGroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SellerInfo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellerInfo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsReceiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsReceive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvoiceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsKitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsKit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProdTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProdType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PackingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPacking
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BatchNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatchNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MfgDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMfgDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExpDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsExpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsExp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BVValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBVValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalBVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalBV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RPValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PVValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPVValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalPVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CashDiscPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashDiscPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CashDiscAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashDiscAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TradeDiscPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTradeDiscPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TradeDiscAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTradeDiscAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlatDiscPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlatDiscPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlatDiscAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlatDiscAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalTradeDiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTradeDisc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalFlatDiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFlatDisc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDiscount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TableRow
            Get
                Return CType(Me.Rows(index),TableRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTableRow(ByVal row As TableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTableRow( _
                    ByVal GstinNo As String,  _
                    ByVal TaxPayble As String,  _
                    ByVal InvoiceNo As String,  _
                    ByVal InvoiceDate As String,  _
                    ByVal VehicleNo As String,  _
                    ByVal SupplyDateTime As String,  _
                    ByVal PlaceofSupply As String,  _
                    ByVal RecName As String,  _
                    ByVal RecAddress As String,  _
                    ByVal RecState As String,  _
                    ByVal RecStateCode As String,  _
                    ByVal RecGstinNo As String,  _
                    ByVal ConsName As String,  _
                    ByVal ConsAddress As String,  _
                    ByVal ConsState As String,  _
                    ByVal ConsStateCode As String,  _
                    ByVal ConsGstingNo As String,  _
                    ByVal ProductName As String,  _
                    ByVal HSNCode As String,  _
                    ByVal ProductQty As Decimal,  _
                    ByVal UOM As String,  _
                    ByVal ProductRate As Decimal,  _
                    ByVal Total As Decimal,  _
                    ByVal Discount As Decimal,  _
                    ByVal TaxableValue As Decimal,  _
                    ByVal CGST_Rate As Decimal,  _
                    ByVal CGST_Amount As Decimal,  _
                    ByVal SGST_Rate As Decimal,  _
                    ByVal SGST_Amount As Decimal,  _
                    ByVal IGST_Rate As Decimal,  _
                    ByVal IGST_Amount As Decimal,  _
                    ByVal GrandTotal As Decimal,  _
                    ByVal FreightCharges As Decimal,  _
                    ByVal LoadingCharges As Decimal,  _
                    ByVal InsuranceCharges As Decimal,  _
                    ByVal OtherCharges As Decimal,  _
                    ByVal InvoiceTotal As Decimal,  _
                    ByVal CertifiedBy As String,  _
                    ByVal ElectronicRefNo As String,  _
                    ByVal TermsCondition As String,  _
                    ByVal AuthoriserName As String,  _
                    ByVal AuthoriserDesignation As String,  _
                    ByVal Str7 As String,  _
                    ByVal Str6 As String,  _
                    ByVal Str5 As String,  _
                    ByVal Str4 As String,  _
                    ByVal Str3 As String,  _
                    ByVal Str2 As String,  _
                    ByVal Str1 As String,  _
                    ByVal Str8 As String,  _
                    ByVal Val7 As Decimal,  _
                    ByVal Val6 As Decimal,  _
                    ByVal Val5 As Decimal,  _
                    ByVal Val4 As Decimal,  _
                    ByVal Val3 As Decimal,  _
                    ByVal Val2 As Decimal,  _
                    ByVal Val1 As Decimal,  _
                    ByVal Val8 As Decimal,  _
                    ByVal Dt6 As Date,  _
                    ByVal Dt5 As Date,  _
                    ByVal Dt4 As Date,  _
                    ByVal Dt3 As Date,  _
                    ByVal Dt2 As Date,  _
                    ByVal Dt1 As Date,  _
                    ByVal Dt7 As Date,  _
                    ByVal Dt8 As Date,  _
                    ByVal BillType As String,  _
                    ByVal SellerCode As String,  _
                    ByVal SellerName As String,  _
                    ByVal SellerAddress As String,  _
                    ByVal SellerFullAddress As String,  _
                    ByVal SellerState As String,  _
                    ByVal SellerStateCode As String,  _
                    ByVal SellerDistrict As String,  _
                    ByVal SellerCity As String,  _
                    ByVal SellerMNo As String,  _
                    ByVal SellerMailId As String,  _
                    ByVal SellerGSTIN As String,  _
                    ByVal SellerCIN As String,  _
                    ByVal SellerPAN As String,  _
                    ByVal SellerPinCode As String,  _
                    ByVal SellerGroupName As String,  _
                    ByVal SellerInfo1 As String,  _
                    ByVal SellerInfo2 As String,  _
                    ByVal SellerInfo3 As String,  _
                    ByVal SellerInfo4 As String,  _
                    ByVal SellerInfo5 As String,  _
                    ByVal SellerInfo6 As String,  _
                    ByVal Val9 As Decimal,  _
                    ByVal Val10 As Decimal,  _
                    ByVal Val11 As Decimal,  _
                    ByVal Val12 As Decimal,  _
                    ByVal Val13 As Decimal,  _
                    ByVal Val14 As Decimal,  _
                    ByVal Val15 As Decimal,  _
                    ByVal Val16 As Decimal,  _
                    ByVal Str9 As String,  _
                    ByVal Str10 As String,  _
                    ByVal Str11 As String,  _
                    ByVal Str12 As String,  _
                    ByVal Str13 As String,  _
                    ByVal Str14 As String,  _
                    ByVal Str15 As String,  _
                    ByVal Str16 As String,  _
                    ByVal Str17 As String,  _
                    ByVal Str18 As String,  _
                    ByVal Str19 As String,  _
                    ByVal Str20 As String,  _
                    ByVal FType As String,  _
                    ByVal IsReceive As String,  _
                    ByVal InvoiceType As String,  _
                    ByVal IsKit As String,  _
                    ByVal ProdType As String,  _
                    ByVal Packing As String,  _
                    ByVal BatchNo As String,  _
                    ByVal Barcode As String,  _
                    ByVal MfgDt As Date,  _
                    ByVal ExpDt As Date,  _
                    ByVal IsExp As String,  _
                    ByVal TaxType As String,  _
                    ByVal BV As Decimal,  _
                    ByVal BVValue As Decimal,  _
                    ByVal TotalBV As Decimal,  _
                    ByVal RP As Decimal,  _
                    ByVal RPValue As Decimal,  _
                    ByVal TotalRP As Decimal,  _
                    ByVal PV As Decimal,  _
                    ByVal PVValue As Decimal,  _
                    ByVal TotalPV As Decimal,  _
                    ByVal CashDiscPer As Decimal,  _
                    ByVal CashDiscAmt As Decimal,  _
                    ByVal TradeDiscPer As Decimal,  _
                    ByVal TradeDiscAmt As Decimal,  _
                    ByVal FlatDiscPer As Decimal,  _
                    ByVal FlatDiscAmt As Decimal,  _
                    ByVal TotalTradeDisc As Decimal,  _
                    ByVal TotalFlatDisc As Decimal,  _
                    ByVal TotalDiscount As Decimal) As TableRow
            Dim rowTableRow As TableRow = CType(Me.NewRow,TableRow)
            Dim columnValuesArray() As Object = New Object() {GstinNo, TaxPayble, InvoiceNo, InvoiceDate, VehicleNo, SupplyDateTime, PlaceofSupply, RecName, RecAddress, RecState, RecStateCode, RecGstinNo, ConsName, ConsAddress, ConsState, ConsStateCode, ConsGstingNo, ProductName, HSNCode, ProductQty, UOM, ProductRate, Total, Discount, TaxableValue, CGST_Rate, CGST_Amount, SGST_Rate, SGST_Amount, IGST_Rate, IGST_Amount, GrandTotal, FreightCharges, LoadingCharges, InsuranceCharges, OtherCharges, InvoiceTotal, CertifiedBy, ElectronicRefNo, TermsCondition, AuthoriserName, AuthoriserDesignation, Str7, Str6, Str5, Str4, Str3, Str2, Str1, Str8, Val7, Val6, Val5, Val4, Val3, Val2, Val1, Val8, Dt6, Dt5, Dt4, Dt3, Dt2, Dt1, Dt7, Dt8, BillType, SellerCode, SellerName, SellerAddress, SellerFullAddress, SellerState, SellerStateCode, SellerDistrict, SellerCity, SellerMNo, SellerMailId, SellerGSTIN, SellerCIN, SellerPAN, SellerPinCode, SellerGroupName, SellerInfo1, SellerInfo2, SellerInfo3, SellerInfo4, SellerInfo5, SellerInfo6, Val9, Val10, Val11, Val12, Val13, Val14, Val15, Val16, Str9, Str10, Str11, Str12, Str13, Str14, Str15, Str16, Str17, Str18, Str19, Str20, FType, IsReceive, InvoiceType, IsKit, ProdType, Packing, BatchNo, Barcode, MfgDt, ExpDt, IsExp, TaxType, BV, BVValue, TotalBV, RP, RPValue, TotalRP, PV, PVValue, TotalPV, CashDiscPer, CashDiscAmt, TradeDiscPer, TradeDiscAmt, FlatDiscPer, FlatDiscAmt, TotalTradeDisc, TotalFlatDisc, TotalDiscount}
            rowTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTableRow)
            Return rowTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TableDataTable = CType(MyBase.Clone,TableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TableDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGstinNo = MyBase.Columns("GstinNo")
            Me.columnTaxPayble = MyBase.Columns("TaxPayble")
            Me.columnInvoiceNo = MyBase.Columns("InvoiceNo")
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnVehicleNo = MyBase.Columns("VehicleNo")
            Me.columnSupplyDateTime = MyBase.Columns("SupplyDateTime")
            Me.columnPlaceofSupply = MyBase.Columns("PlaceofSupply")
            Me.columnRecName = MyBase.Columns("RecName")
            Me.columnRecAddress = MyBase.Columns("RecAddress")
            Me.columnRecState = MyBase.Columns("RecState")
            Me.columnRecStateCode = MyBase.Columns("RecStateCode")
            Me.columnRecGstinNo = MyBase.Columns("RecGstinNo")
            Me.columnConsName = MyBase.Columns("ConsName")
            Me.columnConsAddress = MyBase.Columns("ConsAddress")
            Me.columnConsState = MyBase.Columns("ConsState")
            Me.columnConsStateCode = MyBase.Columns("ConsStateCode")
            Me.columnConsGstingNo = MyBase.Columns("ConsGstingNo")
            Me.columnProductName = MyBase.Columns("ProductName")
            Me.columnHSNCode = MyBase.Columns("HSNCode")
            Me.columnProductQty = MyBase.Columns("ProductQty")
            Me.columnUOM = MyBase.Columns("UOM")
            Me.columnProductRate = MyBase.Columns("ProductRate")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnTaxableValue = MyBase.Columns("TaxableValue")
            Me.columnCGST_Rate = MyBase.Columns("CGST_Rate")
            Me.columnCGST_Amount = MyBase.Columns("CGST_Amount")
            Me.columnSGST_Rate = MyBase.Columns("SGST_Rate")
            Me.columnSGST_Amount = MyBase.Columns("SGST_Amount")
            Me.columnIGST_Rate = MyBase.Columns("IGST_Rate")
            Me.columnIGST_Amount = MyBase.Columns("IGST_Amount")
            Me.columnGrandTotal = MyBase.Columns("GrandTotal")
            Me.columnFreightCharges = MyBase.Columns("FreightCharges")
            Me.columnLoadingCharges = MyBase.Columns("LoadingCharges")
            Me.columnInsuranceCharges = MyBase.Columns("InsuranceCharges")
            Me.columnOtherCharges = MyBase.Columns("OtherCharges")
            Me.columnInvoiceTotal = MyBase.Columns("InvoiceTotal")
            Me.columnCertifiedBy = MyBase.Columns("CertifiedBy")
            Me.columnElectronicRefNo = MyBase.Columns("ElectronicRefNo")
            Me.columnTermsCondition = MyBase.Columns("TermsCondition")
            Me.columnAuthoriserName = MyBase.Columns("AuthoriserName")
            Me.columnAuthoriserDesignation = MyBase.Columns("AuthoriserDesignation")
            Me.columnStr7 = MyBase.Columns("Str7")
            Me.columnStr6 = MyBase.Columns("Str6")
            Me.columnStr5 = MyBase.Columns("Str5")
            Me.columnStr4 = MyBase.Columns("Str4")
            Me.columnStr3 = MyBase.Columns("Str3")
            Me.columnStr2 = MyBase.Columns("Str2")
            Me.columnStr1 = MyBase.Columns("Str1")
            Me.columnStr8 = MyBase.Columns("Str8")
            Me.columnVal7 = MyBase.Columns("Val7")
            Me.columnVal6 = MyBase.Columns("Val6")
            Me.columnVal5 = MyBase.Columns("Val5")
            Me.columnVal4 = MyBase.Columns("Val4")
            Me.columnVal3 = MyBase.Columns("Val3")
            Me.columnVal2 = MyBase.Columns("Val2")
            Me.columnVal1 = MyBase.Columns("Val1")
            Me.columnVal8 = MyBase.Columns("Val8")
            Me.columnDt6 = MyBase.Columns("Dt6")
            Me.columnDt5 = MyBase.Columns("Dt5")
            Me.columnDt4 = MyBase.Columns("Dt4")
            Me.columnDt3 = MyBase.Columns("Dt3")
            Me.columnDt2 = MyBase.Columns("Dt2")
            Me.columnDt1 = MyBase.Columns("Dt1")
            Me.columnDt7 = MyBase.Columns("Dt7")
            Me.columnDt8 = MyBase.Columns("Dt8")
            Me.columnBillType = MyBase.Columns("BillType")
            Me.columnSellerCode = MyBase.Columns("SellerCode")
            Me.columnSellerName = MyBase.Columns("SellerName")
            Me.columnSellerAddress = MyBase.Columns("SellerAddress")
            Me.columnSellerFullAddress = MyBase.Columns("SellerFullAddress")
            Me.columnSellerState = MyBase.Columns("SellerState")
            Me.columnSellerStateCode = MyBase.Columns("SellerStateCode")
            Me.columnSellerDistrict = MyBase.Columns("SellerDistrict")
            Me.columnSellerCity = MyBase.Columns("SellerCity")
            Me.columnSellerMNo = MyBase.Columns("SellerMNo")
            Me.columnSellerMailId = MyBase.Columns("SellerMailId")
            Me.columnSellerGSTIN = MyBase.Columns("SellerGSTIN")
            Me.columnSellerCIN = MyBase.Columns("SellerCIN")
            Me.columnSellerPAN = MyBase.Columns("SellerPAN")
            Me.columnSellerPinCode = MyBase.Columns("SellerPinCode")
            Me.columnSellerGroupName = MyBase.Columns("SellerGroupName")
            Me.columnSellerInfo1 = MyBase.Columns("SellerInfo1")
            Me.columnSellerInfo2 = MyBase.Columns("SellerInfo2")
            Me.columnSellerInfo3 = MyBase.Columns("SellerInfo3")
            Me.columnSellerInfo4 = MyBase.Columns("SellerInfo4")
            Me.columnSellerInfo5 = MyBase.Columns("SellerInfo5")
            Me.columnSellerInfo6 = MyBase.Columns("SellerInfo6")
            Me.columnVal9 = MyBase.Columns("Val9")
            Me.columnVal10 = MyBase.Columns("Val10")
            Me.columnVal11 = MyBase.Columns("Val11")
            Me.columnVal12 = MyBase.Columns("Val12")
            Me.columnVal13 = MyBase.Columns("Val13")
            Me.columnVal14 = MyBase.Columns("Val14")
            Me.columnVal15 = MyBase.Columns("Val15")
            Me.columnVal16 = MyBase.Columns("Val16")
            Me.columnStr9 = MyBase.Columns("Str9")
            Me.columnStr10 = MyBase.Columns("Str10")
            Me.columnStr11 = MyBase.Columns("Str11")
            Me.columnStr12 = MyBase.Columns("Str12")
            Me.columnStr13 = MyBase.Columns("Str13")
            Me.columnStr14 = MyBase.Columns("Str14")
            Me.columnStr15 = MyBase.Columns("Str15")
            Me.columnStr16 = MyBase.Columns("Str16")
            Me.columnStr17 = MyBase.Columns("Str17")
            Me.columnStr18 = MyBase.Columns("Str18")
            Me.columnStr19 = MyBase.Columns("Str19")
            Me.columnStr20 = MyBase.Columns("Str20")
            Me.columnFType = MyBase.Columns("FType")
            Me.columnIsReceive = MyBase.Columns("IsReceive")
            Me.columnInvoiceType = MyBase.Columns("InvoiceType")
            Me.columnIsKit = MyBase.Columns("IsKit")
            Me.columnProdType = MyBase.Columns("ProdType")
            Me.columnPacking = MyBase.Columns("Packing")
            Me.columnBatchNo = MyBase.Columns("BatchNo")
            Me.columnBarcode = MyBase.Columns("Barcode")
            Me.columnMfgDt = MyBase.Columns("MfgDt")
            Me.columnExpDt = MyBase.Columns("ExpDt")
            Me.columnIsExp = MyBase.Columns("IsExp")
            Me.columnTaxType = MyBase.Columns("TaxType")
            Me.columnBV = MyBase.Columns("BV")
            Me.columnBVValue = MyBase.Columns("BVValue")
            Me.columnTotalBV = MyBase.Columns("TotalBV")
            Me.columnRP = MyBase.Columns("RP")
            Me.columnRPValue = MyBase.Columns("RPValue")
            Me.columnTotalRP = MyBase.Columns("TotalRP")
            Me.columnPV = MyBase.Columns("PV")
            Me.columnPVValue = MyBase.Columns("PVValue")
            Me.columnTotalPV = MyBase.Columns("TotalPV")
            Me.columnCashDiscPer = MyBase.Columns("CashDiscPer")
            Me.columnCashDiscAmt = MyBase.Columns("CashDiscAmt")
            Me.columnTradeDiscPer = MyBase.Columns("TradeDiscPer")
            Me.columnTradeDiscAmt = MyBase.Columns("TradeDiscAmt")
            Me.columnFlatDiscPer = MyBase.Columns("FlatDiscPer")
            Me.columnFlatDiscAmt = MyBase.Columns("FlatDiscAmt")
            Me.columnTotalTradeDisc = MyBase.Columns("TotalTradeDisc")
            Me.columnTotalFlatDisc = MyBase.Columns("TotalFlatDisc")
            Me.columnTotalDiscount = MyBase.Columns("TotalDiscount")
        End Sub
        
    End Class
    
End Class
