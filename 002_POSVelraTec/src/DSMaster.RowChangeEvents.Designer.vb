Partial Public Class DSMaster
    Inherits DataSet

    Partial Public Class TransactionRowChangeEvent
        Inherits EventArgs

        Private eventRow As TransactionRow

        Private eventAction As DataRowAction

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TransactionRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TransactionRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub TransactionRowChangeEventHandler(ByVal sender As Object, ByVal e As TransactionRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DailyStockRowChangeEvent
        Inherits EventArgs

        Private eventRow As DailyStockRow

        Private eventAction As DataRowAction

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As DailyStockRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DailyStockRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub DailyStockRowChangeEventHandler(ByVal sender As Object, ByVal e As DailyStockRowChangeEvent)

    Public Delegate Sub MasterRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterRowChangeEvent)

    Public Delegate Sub PrintLableRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintLableRowChangeEvent)

End Class
