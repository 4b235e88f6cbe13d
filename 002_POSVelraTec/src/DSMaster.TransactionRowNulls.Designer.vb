Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TransactionRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TaxAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAmount' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetAmount' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TotalAmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmt' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TotalAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalTaxAmt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TotalTaxAmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTaxAmt' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TotalTaxAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RndOff() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.RndOffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RndOff' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.RndOffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DiscPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscPer' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DiscPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscAmt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DiscAmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscAmt' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DiscAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDiscount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.TotalDiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDiscount' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.TotalDiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherCharges() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.OtherChargesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherCharges' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.OtherChargesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deduction() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DeductionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deduction' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DeductionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.AdvanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advance' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.AdvanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.GroupAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupAmount' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.GroupAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetPayable() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.NetPayableColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetPayable' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.NetPayableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CourierName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.CourierNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CourierName' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CourierNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocketNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DocketNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocketNo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DocketNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocketDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.DocketDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocketDate' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.DocketDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayMode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PayModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayMode' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PayModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayModeStr() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.PayModeStrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayModeStr' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.PayModeStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Dt1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt1' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Dt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Dt2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Dt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Val1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val1' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Val1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Val2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Val2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Val3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val3' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Val3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Val4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val4' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Val4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Val5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val5' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Val5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fld1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Fld1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fld1' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Fld1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fld2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Fld2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fld2' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Fld2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fld3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Fld3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fld3' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Fld3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fld4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Fld4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fld4' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Fld4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fld5() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.Fld5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fld5' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.Fld5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirmLogo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.FirmLogoColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirmLogo' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.FirmLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransaction.CStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CStatus' in table 'Transaction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransaction.CStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNoNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.InvoiceNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNoNull()
            Me(Me.tableTransaction.InvoiceNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.InvoiceDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceDateNull()
            Me(Me.tableTransaction.InvoiceDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefNoNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.RefNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefNoNull()
            Me(Me.tableTransaction.RefNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAIdNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.AIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAIdNull()
            Me(Me.tableTransaction.AIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserInvoiceNoNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.UserInvoiceNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserInvoiceNoNull()
            Me(Me.tableTransaction.UserInvoiceNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEntryDateNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.EntryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEntryDateNull()
            Me(Me.tableTransaction.EntryDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderNoNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.OrderNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderNoNull()
            Me(Me.tableTransaction.OrderNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.OrderDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderDateNull()
            Me(Me.tableTransaction.OrderDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableTransaction.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.SoldByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoldByNull()
            Me(Me.tableTransaction.SoldByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoldByNameNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.SoldByNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoldByNameNull()
            Me(Me.tableTransaction.SoldByNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderByNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.OrderByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderByNull()
            Me(Me.tableTransaction.OrderByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderByNameNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.OrderByNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderByNameNull()
            Me(Me.tableTransaction.OrderByNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoldByAddNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.SoldByAddColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoldByAddNull()
            Me(Me.tableTransaction.SoldByAddColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyCodeNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.PartyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyCodeNull()
            Me(Me.tableTransaction.PartyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyNameNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.PartyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyNameNull()
            Me(Me.tableTransaction.PartyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableTransaction.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableTransaction.Address2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress2Null()
            Me(Me.tableTransaction.Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityNull()
            Me(Me.tableTransaction.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistrictNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.DistrictColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistrictNull()
            Me(Me.tableTransaction.DistrictColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.StateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateNull()
            Me(Me.tableTransaction.StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhNoNull() As Boolean
            Return Me.IsNull(Me.tableTransaction.PhNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhNoNull()
            Me(Me.tableTransaction.PhNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhNo2Null() As Boolean
            Return Me.IsNull(Me.tableTransaction.PhNo2Column)
        End Function
        
    End Class
    
End Class
