Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.OrderDate7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDate7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.OrderDate7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.BillDate7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.BillDate7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Remarks7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Remarks7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.NarrationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.NarrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Narration7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Narration7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.ValColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.ValColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val1() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val2() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val3() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val4() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val5() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val6() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Val7() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Val7Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Val7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Val7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Str7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Str7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Str7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Str7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.DtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.DtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt3() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt3Column) = value
            End Set
        End Property
        
    End Class
    
End Class
