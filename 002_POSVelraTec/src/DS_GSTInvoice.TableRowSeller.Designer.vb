Option Strict Off
Option Explicit On

Partial Public Class DS_GSTInvoice
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuthoriserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.AuthoriserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuthoriserName' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.AuthoriserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuthoriserDesignation() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.AuthoriserDesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuthoriserDesignation' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.AuthoriserDesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str7() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str7' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str6() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str6' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str5() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str5' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str4' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str3' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str2' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str1' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str8() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.Str8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str8' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Str8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val7' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val6' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val5' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val4' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val3' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val2' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val1' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTable.Val8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val8' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Val8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt6() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt6' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt5' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt4' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt3' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt2' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt1' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt7() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt7' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt8() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTable.Dt8Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt8' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.Dt8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.BillTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillType' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.BillTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerCode' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerName' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerAddress' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerFullAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerFullAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerFullAddress' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerFullAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerState() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerState' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerStateCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerStateCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerStateCode' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerStateCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerDistrict() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerDistrictColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerDistrict' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerDistrictColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerCity' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerMNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerMNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerMNo' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerMNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerMailId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerMailIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerMailId' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerMailIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerGSTIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerGSTINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerGSTIN' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerGSTINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerCIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerCINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerCIN' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerCINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerPAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerPANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerPAN' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerPANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerPinCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerPinCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerPinCode' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerPinCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerGroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerGroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerGroupName' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerGroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo1' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo2' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo3' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo4() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo4' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo5() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo5' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SellerInfo6() As String
            Get
                Try 
                    Return CType(Me(Me.tableTable.SellerInfo6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SellerInfo6' in table 'Table' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTable.SellerInfo6Column) = value
            End Set
        End Property
        
    End Class
    
End Class
