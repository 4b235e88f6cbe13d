' Wraps two kinds of DataSet rows in string-typed accessors, so callers use properties instead of
' column lookups. MasterRow covers a table with name, address, contact, tax and bank columns plus
' nine spare text columns, and PrintLableRow covers a table with eight SNo and six IDNo text
' slots. Each getter fetches its cell through the row indexer, using a column object held by the
' owning table, and casts it to String. A failed cast on a DBNull cell is rethrown as
' StrongTypingException. MasterRow pairs its columns with IsXNull and SetXNull members, so callers
' test for null before reading and clear a cell by writing DBNull.
Imports POS_VelraTec.Utilities
Imports CrystalDecisions.CrystalReports.Engine
Imports System.data
Imports System.Data.SqlClient
Partial Public Class DSMaster
    Inherits DataSet

    Partial Public Class MasterRow
        Inherits DataRow

        ''' <summary>
        ''' Debuggers that honour this attribute step over the accessor, so a StrongTypingException
        ''' surfaces at the caller's line. The getter returns the IFSC code text and throws when the
        ''' cell is DBNull, so call IsIFSCCodeNull first when the column may be empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IFSCCode() As String
            Get
                ' Only InvalidCastException is caught, so any other failure from the indexer, such
                ' as reading a deleted row, reaches the caller unchanged.
                Try
                    ' The indexer hands back Object. A stored String comes through the cast
                    ' unchanged, while DBNull has no String conversion and raises
                    ' InvalidCastException.
                    Return CType(Me(Me.tableMaster.IFSCCodeColumn), String)
                Catch e As InvalidCastException
                    ' The cast exception is kept as the inner exception, and the message names
                    ' both column and table, so the failing cell can be identified without a
                    ' debugger.
                    Throw New StrongTypingException("The value for column 'IFSCCode' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Writing goes straight to the cell through the indexer. This property does not
                ' store a null marker; SetIFSCCodeNull is the member that writes DBNull.
                Me(Me.tableMaster.IFSCCodeColumn) = Value
            End Set
        End Property
        ''' <summary>
        ''' Clm1 to Clm9 repeat the IFSCCode pattern for nine generic text columns whose meaning is
        ''' not fixed by this code. Each property reads and writes only its own column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm1() As String
            Get
                Try
                    ' Example: a row from NewRow whose Clm1 was never assigned keeps the column
                    ' default, normally DBNull, so reading Clm1 lands in the Catch below.
                    Return CType(Me(Me.tableMaster.Clm1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm1' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Assigning through the indexer raises the table's ColumnChanging and
                ' ColumnChanged events. On a row inside BeginEdit, the value stays proposed until
                ' EndEdit.
                Me(Me.tableMaster.Clm1Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Trace: set Clm2 to "A" and this getter returns "A". Call SetClm2Null and IsClm2Null
        ''' turns True, while this getter throws with 'Clm2' in the message.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm2() As String
            Get
                Try
                    ' The column is looked up by its object reference from the table, not by a
                    ' name string, so renaming the column's ColumnName does not break this read.
                    Return CType(Me(Me.tableMaster.Clm2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm2' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' A string is stored as given. An empty string counts as a value, not a null, so
                ' IsClm2Null stays False after writing one.
                Me(Me.tableMaster.Clm2Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Clm3 shares the same null contract: IsClm3Null and SetClm3Null further down work on the
        ''' same column object used here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm3() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm3' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Writing a value after SetClm3Null replaces the DBNull. After that, IsClm3Null
                ' returns False and the getter succeeds again.
                Me(Me.tableMaster.Clm3Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm4() As String
            Get
                Try
                    ' Without a version argument, the indexer returns the default version: the
                    ' proposed value while the row is in edit, otherwise the current value.
                    Return CType(Me(Me.tableMaster.Clm4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm4' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableMaster.Clm4Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm5() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm5' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' An assignment to a row already in the table can move an Unchanged RowState to
                ' Modified. AcceptChanges or RejectChanges later settles the row, and a data
                ' adapter's Update uses that state.
                Me(Me.tableMaster.Clm5Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading never modifies the row, so calling this getter leaves RowState and HasChanges
        ''' untouched, even when it throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm6() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm6Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm6' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableMaster.Clm6Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm7() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm7Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm7' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableMaster.Clm7Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Example: Clm8 holding "X" returns "X". The same cell after SetClm8Null makes this getter
        ''' throw a StrongTypingException that carries the cast failure as its inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm8() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm8Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm8' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableMaster.Clm8Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' Clm9 is the last spare column. The IsXNull and SetXNull pairs that follow cover these
        ''' nine plus columns such as Name, Status and the address fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property Clm9() As String
            Get
                Try
                    Return CType(Me(Me.tableMaster.Clm9Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Clm9' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableMaster.Clm9Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' Returns True only when the Name cell holds DBNull. An empty string counts as present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsNameNull() As Boolean
            ' IsNull checks the default version of the cell, so during BeginEdit it reports on the
            ' proposed value rather than the stored one.
            Return Me.IsNull(Me.tableMaster.NameColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetNameNull()
            ' Convert.DBNull is the DBNull.Value instance, so after this call IsNameNull returns
            ' True. The write raises NoNullAllowedException if the column disallows nulls.
            Me(Me.tableMaster.NameColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableMaster.RemarksColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetRemarksNull()
            Me(Me.tableMaster.RemarksColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableMaster.StatusColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetStatusNull()
            Me(Me.tableMaster.StatusColumn) = Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsPassDescNull() As Boolean
            Return Me.IsNull(Me.tableMaster.PassDescColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetPassDescNull()
            Me(Me.tableMaster.PassDescColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsGrpNameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.GrpNameColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetGrpNameNull()
            Me(Me.tableMaster.GrpNameColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' GroupName and GrpName above are separate column objects, each with its own null state.
        ''' Clearing one leaves the other as it was.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.GroupNameColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetGroupNameNull()
            Me(Me.tableMaster.GroupNameColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' ParentParty and PartyName are likewise independent cells. A row can have one filled and
        ''' the other DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsParentPartyNull() As Boolean
            Return Me.IsNull(Me.tableMaster.ParentPartyColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetParentPartyNull()
            Me(Me.tableMaster.ParentPartyColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsPartyNameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.PartyNameColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetPartyNameNull()
            Me(Me.tableMaster.PartyNameColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableMaster.StateColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetStateNull()
            Me(Me.tableMaster.StateColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableMaster.CityColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetCityNull()
            Me(Me.tableMaster.CityColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsTehsilNull() As Boolean
            Return Me.IsNull(Me.tableMaster.TehsilColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetTehsilNull()
            Me(Me.tableMaster.TehsilColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsPinCodeNull() As Boolean
            Return Me.IsNull(Me.tableMaster.PinCodeColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetPinCodeNull()
            Me(Me.tableMaster.PinCodeColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' Address1 and Address2 are tested one at a time. Code building a full address has to
        ''' check both, since either may be DBNull on its own.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Address1Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetAddress1Null()
            Me(Me.tableMaster.Address1Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Address2Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetAddress2Null()
            Me(Me.tableMaster.Address2Column) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' PhoneNo, MobileNo and FaxNo each have their own null test. A row that holds only a
        ''' mobile number reports True from IsPhoneNoNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsPhoneNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.PhoneNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetPhoneNoNull()
            Me(Me.tableMaster.PhoneNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsMobileNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.MobileNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetMobileNoNull()
            Me(Me.tableMaster.MobileNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsFaxNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.FaxNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetFaxNoNull()
            Me(Me.tableMaster.FaxNoColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' The tax identifiers PanNo, TinNo, CSTNo and STaxNo each have a separate pair, so any
        ''' subset of them can be empty on the same row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsPanNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.PanNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetPanNoNull()
            Me(Me.tableMaster.PanNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsTinNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.TinNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetTinNoNull()
            Me(Me.tableMaster.TinNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsCSTNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.CSTNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetCSTNoNull()
            Me(Me.tableMaster.CSTNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsSTaxNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.STaxNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetSTaxNoNull()
            Me(Me.tableMaster.STaxNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsEmailAddNull() As Boolean
            Return Me.IsNull(Me.tableMaster.EmailAddColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetEmailAddNull()
            Me(Me.tableMaster.EmailAddColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.BankNameColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetBankNameNull()
            Me(Me.tableMaster.BankNameColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' bankAccNo keeps its lower-case first letter in both the column and member names. It is a
        ''' different column from AccNo further down, and each has its own null pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsbankAccNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.bankAccNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetbankAccNoNull()
            Me(Me.tableMaster.bankAccNoColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsContactPersonNull() As Boolean
            Return Me.IsNull(Me.tableMaster.ContactPersonColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetContactPersonNull()
            Me(Me.tableMaster.ContactPersonColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' OnWeb is tested only for DBNull here. Its stored type is set by the table's column
        ''' definition, not by this pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsOnWebNull() As Boolean
            Return Me.IsNull(Me.tableMaster.OnWebColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetOnWebNull()
            Me(Me.tableMaster.OnWebColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsAccNoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.AccNoColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetAccNoNull()
            Me(Me.tableMaster.AccNoColumn) = Convert.DBNull
        End Sub
        ''' <summary>
        ''' IFSCCode, like Clm1 to Clm9, has both a typed getter above and this test. The expected
        ''' use is to read IFSCCode only when IsIFSCCodeNull returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsIFSCCodeNull() As Boolean
            Return Me.IsNull(Me.tableMaster.IFSCCodeColumn)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetIFSCCodeNull()
            ' After this write, the IFSCCode getter throws StrongTypingException until a string is
            ' assigned again.
            Me(Me.tableMaster.IFSCCodeColumn) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm1Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm1Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm1Null()
            Me(Me.tableMaster.Clm1Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm2Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm2Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm2Null()
            Me(Me.tableMaster.Clm2Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm3Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm3Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm3Null()
            Me(Me.tableMaster.Clm3Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm4Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm4Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm4Null()
            Me(Me.tableMaster.Clm4Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm5Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm5Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm5Null()
            Me(Me.tableMaster.Clm5Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm6Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm6Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm6Null()
            Me(Me.tableMaster.Clm6Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm7Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm7Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm7Null()
            Me(Me.tableMaster.Clm7Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm8Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm8Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm8Null()
            Me(Me.tableMaster.Clm8Column) = Convert.DBNull
        End Sub
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Function IsClm9Null() As Boolean
            Return Me.IsNull(Me.tableMaster.Clm9Column)
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub SetClm9Null()
            ' Like each SetXNull here, this writes DBNull through the indexer, so it raises the
            ' same column-change events and RowState change as an ordinary assignment.
            Me(Me.tableMaster.Clm9Column) = Convert.DBNull
        End Sub

    End Class

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    Partial Public Class PrintLableRow
        Inherits DataRow

        ''' <summary>
        ''' Friend visibility keeps construction inside the assembly, where the table's row factory
        ''' supplies the DataRowBuilder. Outside code obtains rows through the table instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Friend Sub New(ByVal rb As DataRowBuilder)
            ' The base constructor binds the row to its table, so Me.Table is usable only after
            ' this call.
            MyBase.New(rb)
            ' Caches the table in its typed form, so every property reaches its column objects
            ' without casting on each access. The cast throws InvalidCastException if the builder
            ' belongs to a table of another type.
            Me.tablePrintLable = CType(Me.Table, PrintLableDataTable)
        End Sub

        ''' <summary>
        ''' SNo through SNo7 are eight parallel text slots, and IDNo through IDNo5 are six more.
        ''' Each is read and written on its own column with the same rule as MasterRow: a DBNull
        ''' cell becomes a StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo() As String
            Get
                Try
                    ' This relies on the tablePrintLable reference cached by the constructor. When
                    ' a slot may be empty, test it with the row's IsNull on the same column before
                    ' reading.
                    Return CType(Me(Me.tablePrintLable.SNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' A label slot left unset keeps its column default, normally DBNull, so every slot
                ' that later code reads has to be filled or tested first.
                Me(Me.tablePrintLable.SNoColumn) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo1Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo2Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo3Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' Example: with SNo4 never assigned, reading SNo4 throws StrongTypingException naming
        ''' 'SNo4' and 'PrintLable', while SNo and SNo1 set to "7" and "8" read back as those
        ''' strings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo4Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo5Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo6() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo6Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo6' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo6Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' SNo7 is the last of the SNo slots. Its getter and setter touch only the SNo7 column, so
        ''' filling the earlier slots leaves it at its default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property SNo7() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.SNo7Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SNo7' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.SNo7Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' The IDNo slots use the same pattern but are a separate set of columns from the SNo
        ''' slots. Filling SNo does not fill IDNo.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNoColumn) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo1() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo1' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNo1Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo2() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo2' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNo2Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo3() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo3' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNo3Column) = Value
            End Set
        End Property
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo4() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo4' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNo4Column) = Value
            End Set
        End Property
        ''' <summary>
        ''' IDNo5 is the last slot. Like the others, its setter stores the string as given, so an
        ''' empty string and DBNull stay distinguishable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Property IDNo5() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintLable.IDNo5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IDNo5' in table 'PrintLable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintLable.IDNo5Column) = Value
            End Set
        End Property

    End Class

End Class
