Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt4() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt5() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt6() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dt7() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Dt7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dt7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Dt7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.GrpColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.GrpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grp7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Grp7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grp7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Grp7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.SerNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.SerNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDistColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDistColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWidDist7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StateWidDist7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWidDist7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StateWidDist7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.StrrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.StrrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Strr7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrintLable.Strr7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strr7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePrintLable.Strr7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNoNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNoNull()
            Me(Me.tablePrintLable.SNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo1Null()
            Me(Me.tablePrintLable.SNo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo2Null()
            Me(Me.tablePrintLable.SNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo3Null()
            Me(Me.tablePrintLable.SNo3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo4Null()
            Me(Me.tablePrintLable.SNo4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo5Null()
            Me(Me.tablePrintLable.SNo5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo6Null()
            Me(Me.tablePrintLable.SNo6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNo7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.SNo7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNo7Null()
            Me(Me.tablePrintLable.SNo7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNoNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNoNull()
            Me(Me.tablePrintLable.IDNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo1Null()
            Me(Me.tablePrintLable.IDNo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo2Null()
            Me(Me.tablePrintLable.IDNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo3Null()
            Me(Me.tablePrintLable.IDNo3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo4Null()
            Me(Me.tablePrintLable.IDNo4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo5Null()
            Me(Me.tablePrintLable.IDNo5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo6Null()
            Me(Me.tablePrintLable.IDNo6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNo7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.IDNo7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNo7Null()
            Me(Me.tablePrintLable.IDNo7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemNameNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemNameNull()
            Me(Me.tablePrintLable.MemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName1Null()
            Me(Me.tablePrintLable.MemName1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName2Null()
            Me(Me.tablePrintLable.MemName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName3Null()
            Me(Me.tablePrintLable.MemName3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName4Null()
            Me(Me.tablePrintLable.MemName4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName5Null()
            Me(Me.tablePrintLable.MemName5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName6Null()
            Me(Me.tablePrintLable.MemName6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemName7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.MemName7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemName7Null()
            Me(Me.tablePrintLable.MemName7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.AddColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddNull()
            Me(Me.tablePrintLable.AddColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdd1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdd1Null()
            Me(Me.tablePrintLable.Add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdd2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdd2Null()
            Me(Me.tablePrintLable.Add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdd3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdd3Null()
            Me(Me.tablePrintLable.Add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdd4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdd4Null()
            Me(Me.tablePrintLable.Add4Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
