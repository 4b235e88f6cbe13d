Option Strict Off
Option Explicit On

Partial Public Class DS_GSTInvoice
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val9' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val10' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val11' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val12' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val13' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val14' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val15' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val16' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str9() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str9' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str10() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str10' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str11() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str11' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str12() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str12' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str13() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str13' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str14() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str14' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str15() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str15' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str16() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str16' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str17() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str17' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str18() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str18' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str19() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str19' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str20() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str20' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.FTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FType' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.FTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsReceive() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.IsReceiveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsReceive' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.IsReceiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.InvoiceTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceType' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.InvoiceTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsKit() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.IsKitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsKit' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.IsKitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProdType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.ProdTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProdType' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.ProdTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Packing() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.PackingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Packing' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.PackingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BatchNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.BatchNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BatchNo' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.BatchNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Barcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.BarcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Barcode' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.BarcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MfgDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.MfgDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MfgDt' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.MfgDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpDt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.ExpDtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpDt' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.ExpDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsExp() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.IsExpColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsExp' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.IsExpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.TaxTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxType' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.BVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BV' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.BVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BVValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.BVValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BVValue' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.BVValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalBV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TotalBVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalBV' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TotalBVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.RPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RP' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.RPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RPValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.RPValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RPValue' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.RPValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalRP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TotalRPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalRP' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TotalRPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.PVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PV' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.PVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PVValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.PVValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PVValue' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.PVValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalPV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TotalPVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPV' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TotalPVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashDiscPer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.CashDiscPerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashDiscPer' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.CashDiscPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashDiscAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.CashDiscAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashDiscAmt' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.CashDiscAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TradeDiscPer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TradeDiscPerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TradeDiscPer' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TradeDiscPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TradeDiscAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TradeDiscAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TradeDiscAmt' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TradeDiscAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FlatDiscPer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.FlatDiscPerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FlatDiscPer' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.FlatDiscPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FlatDiscAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.FlatDiscAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FlatDiscAmt' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.FlatDiscAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalTradeDisc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.TotalTradeDiscColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTradeDisc' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.TotalTradeDiscColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
