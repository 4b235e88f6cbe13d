Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PinCode6() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.PinCode6Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.PinCode6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PinCode7() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.PinCode7Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.PinCode7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.DistrictColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.DistrictColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.District7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'District7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.District7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.CourierColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.CourierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Courier7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Courier7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Courier7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Courier7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactNo7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ContactNo7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ContactNo7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderNo7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderNo7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillNo7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillNo7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate4Column) = value
            End Set
        End Property
        
    End Class
    
End Class
