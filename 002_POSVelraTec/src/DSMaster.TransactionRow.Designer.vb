Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStrr4Null()
            Me(Me.tablePrintLable.Strr4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStrr5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Strr5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStrr5Null()
            Me(Me.tablePrintLable.Strr5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStrr6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Strr6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStrr6Null()
            Me(Me.tablePrintLable.Strr6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStrr7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Strr7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStrr7Null()
            Me(Me.tablePrintLable.Strr7Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionRow
        Inherits Global.System.Data.DataRow
        
        Private tableTransaction As TransactionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransaction = CType(Me.Table,TransactionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.InvoiceNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.InvoiceNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.InvoiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceDate' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.InvoiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.RefNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.RefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.AIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AId' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.AIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserInvoiceNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.UserInvoiceNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserInvoiceNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.UserInvoiceNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.EntryDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EntryDate' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.EntryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OrderNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OrderDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OrderDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoldBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.SoldByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldBy' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.SoldByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoldByName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.SoldByNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldByName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.SoldByNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OrderByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderBy' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OrderByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderByName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OrderByNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderByName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OrderByNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoldByAdd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.SoldByAddColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldByAdd' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.SoldByAddColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PartyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyCode' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PartyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PartyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PartyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DistrictColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DistrictColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PhNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PhNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhNo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PhNo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhNo2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PhNo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MobNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.MobNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MobNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.MobNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MobNo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.MobNo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MobNo2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.MobNo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PinCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PinCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PinCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProdId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.ProdIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProdId' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.ProdIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.ProductNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.ProductNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MRP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.MRPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MRP' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.MRPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DP' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DP2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DP2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DP2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DP2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.RateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Rate2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Rate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.QtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrdQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OrdQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrdQty' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OrdQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DispQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DispQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DispQty' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DispQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RemQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.RemQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemQty' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.RemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvailQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.AvailQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailQty' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.AvailQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxType() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TaxTypeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxType' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.VATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.VATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.CSTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.STaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STax' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.STaxColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
