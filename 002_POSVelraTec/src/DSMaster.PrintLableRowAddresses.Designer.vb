Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet

    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow

        Private tablePrintLable As PrintLableDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IDNo6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDNo6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.IDNo6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IDNo7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDNo7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.IDNo7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MemName7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.MemName7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemName7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.MemName7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.AddColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.AddColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Add7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Add7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Add7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Add7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.AddrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.AddrColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Addr7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.Addr7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.Addr7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.CityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.City7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.City7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.StateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.State7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePrintLable.State7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCodeColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode1() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCode1Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCode1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode2() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCode2Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCode2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode3() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCode3Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCode3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode4() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCode4Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCode4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PinCode5() As Single
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.PinCode5Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PinCode5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tablePrintLable.PinCode5Column) = value
            End Set
        End Property

    End Class

End Class
