Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnInvoiceNo As Global.System.Data.DataColumn
        
        Private columnInvoiceDate As Global.System.Data.DataColumn
        
        Private columnRefNo As Global.System.Data.DataColumn
        
        Private columnAId As Global.System.Data.DataColumn
        
        Private columnUserInvoiceNo As Global.System.Data.DataColumn
        
        Private columnEntryDate As Global.System.Data.DataColumn
        
        Private columnOrderNo As Global.System.Data.DataColumn
        
        Private columnOrderDate As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnSoldBy As Global.System.Data.DataColumn
        
        Private columnSoldByName As Global.System.Data.DataColumn
        
        Private columnOrderBy As Global.System.Data.DataColumn
        
        Private columnOrderByName As Global.System.Data.DataColumn
        
        Private columnSoldByAdd As Global.System.Data.DataColumn
        
        Private columnPartyCode As Global.System.Data.DataColumn
        
        Private columnPartyName As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnDistrict As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnPhNo As Global.System.Data.DataColumn
        
        Private columnPhNo2 As Global.System.Data.DataColumn
        
        Private columnMobNo As Global.System.Data.DataColumn
        
        Private columnMobNo2 As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnProdId As Global.System.Data.DataColumn
        
        Private columnProductName As Global.System.Data.DataColumn
        
        Private columnMRP As Global.System.Data.DataColumn
        
        Private columnDP As Global.System.Data.DataColumn
        
        Private columnDP2 As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnRate2 As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnOrdQty As Global.System.Data.DataColumn
        
        Private columnDispQty As Global.System.Data.DataColumn
        
        Private columnRemQty As Global.System.Data.DataColumn
        
        Private columnAvailQty As Global.System.Data.DataColumn
        
        Private columnTaxType As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnVAT As Global.System.Data.DataColumn
        
        Private columnCST As Global.System.Data.DataColumn
        
        Private columnSTax As Global.System.Data.DataColumn
        
        Private columnTaxAmount As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnNetAmount As Global.System.Data.DataColumn
        
        Private columnTotalAmt As Global.System.Data.DataColumn
        
        Private columnTotalTaxAmt As Global.System.Data.DataColumn
        
        Private columnRndOff As Global.System.Data.DataColumn
        
        Private columnDiscPer As Global.System.Data.DataColumn
        
        Private columnDiscAmt As Global.System.Data.DataColumn
        
        Private columnTotalDiscount As Global.System.Data.DataColumn
        
        Private columnOtherCharges As Global.System.Data.DataColumn
        
        Private columnDeduction As Global.System.Data.DataColumn
        
        Private columnAdvance As Global.System.Data.DataColumn
        
        Private columnGroupAmount As Global.System.Data.DataColumn
        
        Private columnNetPayable As Global.System.Data.DataColumn
        
        Private columnCourierName As Global.System.Data.DataColumn
        
        Private columnDocketNo As Global.System.Data.DataColumn
        
        Private columnDocketDate As Global.System.Data.DataColumn
        
        Private columnPayMode As Global.System.Data.DataColumn
        
        Private columnPayModeStr As Global.System.Data.DataColumn
        
        Private columnDt1 As Global.System.Data.DataColumn
        
        Private columnDt2 As Global.System.Data.DataColumn
        
        Private columnVal1 As Global.System.Data.DataColumn
        
        Private columnVal2 As Global.System.Data.DataColumn
        
        Private columnVal3 As Global.System.Data.DataColumn
        
        Private columnVal4 As Global.System.Data.DataColumn
        
        Private columnVal5 As Global.System.Data.DataColumn
        
        Private columnFld1 As Global.System.Data.DataColumn
        
        Private columnFld2 As Global.System.Data.DataColumn
        
        Private columnFld3 As Global.System.Data.DataColumn
        
        Private columnFld4 As Global.System.Data.DataColumn
        
        Private columnFld5 As Global.System.Data.DataColumn
        
        Private columnFirmLogo As Global.System.Data.DataColumn
        
        Private columnCStatus As Global.System.Data.DataColumn
        
        Public Event TransactionRowChanging As TransactionRowChangeEventHandler
        
        Public Event TransactionRowChanged As TransactionRowChangeEventHandler
        
        Public Event TransactionRowDeleting As TransactionRowChangeEventHandler
        
        Public Event TransactionRowDeleted As TransactionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Transaction"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvoiceNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserInvoiceNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserInvoiceNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EntryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoldByNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldByName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderByNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderByName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoldByAddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldByAdd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PartyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistrictColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProdId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DP2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDP2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrdQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrdQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DispQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDispQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvailQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NetAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalTaxAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTaxAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RndOffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRndOff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDiscount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherChargesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherCharges
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeductionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeduction
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NetPayableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetPayable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CourierNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourierName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocketNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocketNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocketDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocketDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayModeStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayModeStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fld1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFld1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fld2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFld2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fld3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFld3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fld4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFld4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fld5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFld5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirmLogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirmLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCStatus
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As TransactionRow
            Get
                Return CType(Me.Rows(index),TransactionRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionRow(ByVal row As TransactionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnInvoiceNo = MyBase.Columns("InvoiceNo")
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnRefNo = MyBase.Columns("RefNo")
            Me.columnAId = MyBase.Columns("AId")
            Me.columnUserInvoiceNo = MyBase.Columns("UserInvoiceNo")
            Me.columnEntryDate = MyBase.Columns("EntryDate")
            Me.columnOrderNo = MyBase.Columns("OrderNo")
            Me.columnOrderDate = MyBase.Columns("OrderDate")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnSoldBy = MyBase.Columns("SoldBy")
            Me.columnSoldByName = MyBase.Columns("SoldByName")
            Me.columnOrderBy = MyBase.Columns("OrderBy")
            Me.columnOrderByName = MyBase.Columns("OrderByName")
            Me.columnSoldByAdd = MyBase.Columns("SoldByAdd")
            Me.columnPartyCode = MyBase.Columns("PartyCode")
            Me.columnPartyName = MyBase.Columns("PartyName")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnDistrict = MyBase.Columns("District")
            Me.columnState = MyBase.Columns("State")
            Me.columnPhNo = MyBase.Columns("PhNo")
            Me.columnPhNo2 = MyBase.Columns("PhNo2")
            Me.columnMobNo = MyBase.Columns("MobNo")
            Me.columnMobNo2 = MyBase.Columns("MobNo2")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnProdId = MyBase.Columns("ProdId")
            Me.columnProductName = MyBase.Columns("ProductName")
            Me.columnMRP = MyBase.Columns("MRP")
            Me.columnDP = MyBase.Columns("DP")
            Me.columnDP2 = MyBase.Columns("DP2")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnRate2 = MyBase.Columns("Rate2")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnOrdQty = MyBase.Columns("OrdQty")
            Me.columnDispQty = MyBase.Columns("DispQty")
            Me.columnRemQty = MyBase.Columns("RemQty")
            Me.columnAvailQty = MyBase.Columns("AvailQty")
            Me.columnTaxType = MyBase.Columns("TaxType")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnVAT = MyBase.Columns("VAT")
            Me.columnCST = MyBase.Columns("CST")
            Me.columnSTax = MyBase.Columns("STax")
            Me.columnTaxAmount = MyBase.Columns("TaxAmount")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnNetAmount = MyBase.Columns("NetAmount")
            Me.columnTotalAmt = MyBase.Columns("TotalAmt")
            Me.columnTotalTaxAmt = MyBase.Columns("TotalTaxAmt")
            Me.columnRndOff = MyBase.Columns("RndOff")
            Me.columnDiscPer = MyBase.Columns("DiscPer")
            Me.columnDiscAmt = MyBase.Columns("DiscAmt")
            Me.columnTotalDiscount = MyBase.Columns("TotalDiscount")
            Me.columnOtherCharges = MyBase.Columns("OtherCharges")
            Me.columnDeduction = MyBase.Columns("Deduction")
            Me.columnAdvance = MyBase.Columns("Advance")
            Me.columnGroupAmount = MyBase.Columns("GroupAmount")
            Me.columnNetPayable = MyBase.Columns("NetPayable")
            Me.columnCourierName = MyBase.Columns("CourierName")
            Me.columnDocketNo = MyBase.Columns("DocketNo")
            Me.columnDocketDate = MyBase.Columns("DocketDate")
            Me.columnPayMode = MyBase.Columns("PayMode")
            Me.columnPayModeStr = MyBase.Columns("PayModeStr")
            Me.columnDt1 = MyBase.Columns("Dt1")
            Me.columnDt2 = MyBase.Columns("Dt2")
            Me.columnVal1 = MyBase.Columns("Val1")
            Me.columnVal2 = MyBase.Columns("Val2")
            Me.columnVal3 = MyBase.Columns("Val3")
            Me.columnVal4 = MyBase.Columns("Val4")
            Me.columnVal5 = MyBase.Columns("Val5")
            Me.columnFld1 = MyBase.Columns("Fld1")
            Me.columnFld2 = MyBase.Columns("Fld2")
            Me.columnFld3 = MyBase.Columns("Fld3")
            Me.columnFld4 = MyBase.Columns("Fld4")
            Me.columnFld5 = MyBase.Columns("Fld5")
            Me.columnFirmLogo = MyBase.Columns("FirmLogo")
            Me.columnCStatus = MyBase.Columns("CStatus")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnInvoiceNo = New Global.System.Data.DataColumn("InvoiceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNo)
            Me.columnInvoiceDate = New Global.System.Data.DataColumn("InvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDate)
            Me.columnRefNo = New Global.System.Data.DataColumn("RefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNo)
            Me.columnAId = New Global.System.Data.DataColumn("AId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAId)
            Me.columnUserInvoiceNo = New Global.System.Data.DataColumn("UserInvoiceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserInvoiceNo)
            Me.columnEntryDate = New Global.System.Data.DataColumn("EntryDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryDate)
            Me.columnOrderNo = New Global.System.Data.DataColumn("OrderNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo)
            Me.columnOrderDate = New Global.System.Data.DataColumn("OrderDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnSoldBy = New Global.System.Data.DataColumn("SoldBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldBy)
            Me.columnSoldByName = New Global.System.Data.DataColumn("SoldByName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldByName)
            Me.columnOrderBy = New Global.System.Data.DataColumn("OrderBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderBy)
            Me.columnOrderByName = New Global.System.Data.DataColumn("OrderByName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderByName)
            Me.columnSoldByAdd = New Global.System.Data.DataColumn("SoldByAdd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldByAdd)
            Me.columnPartyCode = New Global.System.Data.DataColumn("PartyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyCode)
            Me.columnPartyName = New Global.System.Data.DataColumn("PartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyName)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnDistrict = New Global.System.Data.DataColumn("District", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnPhNo = New Global.System.Data.DataColumn("PhNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhNo)
            Me.columnPhNo2 = New Global.System.Data.DataColumn("PhNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhNo2)
            Me.columnMobNo = New Global.System.Data.DataColumn("MobNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobNo)
            Me.columnMobNo2 = New Global.System.Data.DataColumn("MobNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobNo2)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnProdId = New Global.System.Data.DataColumn("ProdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdId)
            Me.columnProductName = New Global.System.Data.DataColumn("ProductName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductName)
            Me.columnMRP = New Global.System.Data.DataColumn("MRP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMRP)
            Me.columnDP = New Global.System.Data.DataColumn("DP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDP)
            Me.columnDP2 = New Global.System.Data.DataColumn("DP2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDP2)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnRate2 = New Global.System.Data.DataColumn("Rate2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate2)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnOrdQty = New Global.System.Data.DataColumn("OrdQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrdQty)
            Me.columnDispQty = New Global.System.Data.DataColumn("DispQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDispQty)
            Me.columnRemQty = New Global.System.Data.DataColumn("RemQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemQty)
            Me.columnAvailQty = New Global.System.Data.DataColumn("AvailQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailQty)
            Me.columnTaxType = New Global.System.Data.DataColumn("TaxType", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxType)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnVAT = New Global.System.Data.DataColumn("VAT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT)
            Me.columnCST = New Global.System.Data.DataColumn("CST", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST)
            Me.columnSTax = New Global.System.Data.DataColumn("STax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTax)
            Me.columnTaxAmount = New Global.System.Data.DataColumn("TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAmount)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnNetAmount = New Global.System.Data.DataColumn("NetAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetAmount)
            Me.columnTotalAmt = New Global.System.Data.DataColumn("TotalAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmt)
            Me.columnTotalTaxAmt = New Global.System.Data.DataColumn("TotalTaxAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTaxAmt)
            Me.columnRndOff = New Global.System.Data.DataColumn("RndOff", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRndOff)
            Me.columnDiscPer = New Global.System.Data.DataColumn("DiscPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscPer)
            Me.columnDiscAmt = New Global.System.Data.DataColumn("DiscAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscAmt)
            Me.columnTotalDiscount = New Global.System.Data.DataColumn("TotalDiscount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDiscount)
            Me.columnOtherCharges = New Global.System.Data.DataColumn("OtherCharges", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherCharges)
            Me.columnDeduction = New Global.System.Data.DataColumn("Deduction", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeduction)
            Me.columnAdvance = New Global.System.Data.DataColumn("Advance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvance)
            Me.columnGroupAmount = New Global.System.Data.DataColumn("GroupAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupAmount)
            Me.columnNetPayable = New Global.System.Data.DataColumn("NetPayable", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetPayable)
            Me.columnCourierName = New Global.System.Data.DataColumn("CourierName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourierName)
            Me.columnDocketNo = New Global.System.Data.DataColumn("DocketNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocketNo)
            Me.columnDocketDate = New Global.System.Data.DataColumn("DocketDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocketDate)
            Me.columnPayMode = New Global.System.Data.DataColumn("PayMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayMode)
            Me.columnPayModeStr = New Global.System.Data.DataColumn("PayModeStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayModeStr)
            Me.columnDt1 = New Global.System.Data.DataColumn("Dt1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt1)
            Me.columnDt2 = New Global.System.Data.DataColumn("Dt2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt2)
            Me.columnVal1 = New Global.System.Data.DataColumn("Val1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal1)
            Me.columnVal2 = New Global.System.Data.DataColumn("Val2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal2)
            Me.columnVal3 = New Global.System.Data.DataColumn("Val3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal3)
            Me.columnVal4 = New Global.System.Data.DataColumn("Val4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal4)
            Me.columnVal5 = New Global.System.Data.DataColumn("Val5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal5)
            Me.columnFld1 = New Global.System.Data.DataColumn("Fld1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFld1)
            Me.columnFld2 = New Global.System.Data.DataColumn("Fld2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFld2)
            Me.columnFld3 = New Global.System.Data.DataColumn("Fld3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFld3)
            Me.columnFld4 = New Global.System.Data.DataColumn("Fld4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFld4)
            Me.columnFld5 = New Global.System.Data.DataColumn("Fld5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFld5)
            Me.columnFirmLogo = New Global.System.Data.DataColumn("FirmLogo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirmLogo)
            Me.columnCStatus = New Global.System.Data.DataColumn("CStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCStatus)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionRow() As TransactionRow
            Return CType(Me.NewRow,TransactionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TransactionRowChangedEvent) Is Nothing) Then
                RaiseEvent TransactionRowChanged(Me, New TransactionRowChangeEvent(CType(e.Row,TransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TransactionRowChangingEvent) Is Nothing) Then
                RaiseEvent TransactionRowChanging(Me, New TransactionRowChangeEvent(CType(e.Row,TransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TransactionRowDeletedEvent) Is Nothing) Then
                RaiseEvent TransactionRowDeleted(Me, New TransactionRowChangeEvent(CType(e.Row,TransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TransactionRowDeletingEvent) Is Nothing) Then
                RaiseEvent TransactionRowDeleting(Me, New TransactionRowChangeEvent(CType(e.Row,TransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionRow(ByVal row As TransactionRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
End Class
