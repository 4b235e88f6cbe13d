' Stands in for the objects a FlexCell grid hands out (cell, column, row, active cell, the drop-down
' list of a ComboBox column and the page setup), written from the calls POS VelraTec makes on them.
Imports System.Data

Namespace FlexCell

    ' A handle on one cell of the grid's own store. A cell outside the grid reads as blank and
    ' ignores writes.
    Public Class Cell
        Private ReadOnly mGrid As Grid, mRow As Integer, mCol As Integer

        Friend Sub New(ByVal Grid As Grid, ByVal Row As Integer, ByVal Col As Integer)
            mGrid = Grid : mRow = Row : mCol = Col
        End Sub

        Private Function Data() As CellData
            Return If(mGrid.Data(mRow, mCol), New CellData)
        End Function

        Public Property Text As String
            Get
                Return Data().Text
            End Get
            Set(ByVal value As String)
                Data().Text = If(value, "") : mGrid.Redraw()
            End Set
        End Property

        ' Blank or non-numeric text reads as 0.
        Public ReadOnly Property DoubleValue As Double
            Get
                Dim t As String = Text
                If IsNumeric(t) Then Return CDbl(t)
                Return 0
            End Get
        End Property

        ' The whole part of DoubleValue ("2.7" reads as 2).
        Public ReadOnly Property IntegerValue As Integer
            Get
                Dim v As Double = Fix(DoubleValue)
                If Math.Abs(v) > Integer.MaxValue Then Return 0
                Return CInt(v)
            End Get
        End Property

        Public Sub SetFocus()
            mGrid.FocusCell(mRow, mCol)
        End Sub

        Public Property Locked As Boolean
            Get
                Return Data().Locked
            End Get
            Set(ByVal value As Boolean)
                Data().Locked = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Data().BackColor
            End Get
            Set(ByVal value As Color)
                Data().BackColor = value : mGrid.Redraw()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Data().ForeColor
            End Get
            Set(ByVal value As Color)
                Data().ForeColor = value : mGrid.Redraw()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return Data().Font
            End Get
            Set(ByVal value As Font)
                Data().Font = value : mGrid.Redraw()
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Data().FontBold
            End Get
            Set(ByVal value As Boolean)
                Data().FontBold = value : mGrid.Redraw()
            End Set
        End Property

        Public Property FontUnderline As Boolean
            Get
                Return Data().FontUnderline
            End Get
            Set(ByVal value As Boolean)
                Data().FontUnderline = value : mGrid.Redraw()
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return Data().Tag
            End Get
            Set(ByVal value As Object)
                Data().Tag = value
            End Set
        End Property
    End Class

    ' The settings of one column. A column outside the grid is a loose object whose settings go nowhere.
    Public Class Column
        Private ReadOnly mGrid As Grid
        Private mWidth As Integer, mCellType As Grid.CellTypeEnum, mAlignment As Grid.AlignmentEnum

        Public Property Locked As Boolean
        Public Property Mask As Grid.MaskEnum
        Public Property MaxLength As Integer

        Friend Sub New(ByVal Grid As Grid, ByVal Width As Integer)
            mGrid = Grid : mWidth = Width
        End Sub

        Private Sub Changed()
            If mGrid IsNot Nothing Then mGrid.LayoutChanged()
        End Sub

        ' 0 hides the column; its cells keep their values.
        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = Math.Max(value, 0) : Changed()
            End Set
        End Property

        Public Property CellType As Grid.CellTypeEnum
            Get
                Return mCellType
            End Get
            Set(ByVal value As Grid.CellTypeEnum)
                mCellType = value : Changed()
            End Set
        End Property

        Public Property Alignment As Grid.AlignmentEnum
            Get
                Return mAlignment
            End Get
            Set(ByVal value As Grid.AlignmentEnum)
                mAlignment = value : Changed()
            End Set
        End Property

        ' Widens or narrows a shown column to its longest text; a hidden column stays hidden.
        Public Sub AutoFit()
            If mGrid IsNot Nothing AndAlso mWidth > 0 Then mGrid.AutoFitColumn(Me)
        End Sub
    End Class

    Public Class Row
        Private ReadOnly mGrid As Grid, mRow As Integer

        Friend Sub New(ByVal Grid As Grid, ByVal Row As Integer)
            mGrid = Grid : mRow = Row
        End Sub

        ' Removes the row; the rows below move up and Rows drops by one.
        Public Sub Delete()
            mGrid.DeleteRow(mRow)
        End Sub

        Public Property Height As Integer
            Get
                Return mGrid.RowHeight(mRow)
            End Get
            Set(ByVal value As Integer)
                mGrid.SetRowHeight(mRow, value)
            End Set
        End Property
    End Class

    Public Class ActiveCell
        Private ReadOnly mGrid As Grid

        Friend Sub New(ByVal Grid As Grid)
            mGrid = Grid
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return mGrid.ActRow
            End Get
        End Property

        Public ReadOnly Property Col As Integer
            Get
                Return mGrid.ActCol
            End Get
        End Property
    End Class

    ' The list behind a ComboBox column: items added one by one, or the records of a DataTable or
    ' DataView shown by DisplayMember and valued by ValueMember. A pick puts the item's value in the cell.
    Public Class ComboBox
        Private mDataSource As Object

        Public ReadOnly Property Items As New List(Of Object)
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property SelectedIndex As Integer = -1
        Public Property Locked As Boolean

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Items.Clear()
                Dim View As DataView = Grid.ViewOf(value)
                If View Is Nothing Then Return
                For i As Integer = 0 To View.Count - 1
                    Items.Add(View(i))
                Next
            End Set
        End Property

        Public Function GetItemText(ByVal Index As Integer) As String
            Return Field(Index, DisplayMember)
        End Function

        ' Nothing when there is no such item.
        Public Function GetItemValue(ByVal Index As Integer) As String
            Return Field(Index, If(ValueMember <> "", ValueMember, DisplayMember))
        End Function

        Friend Function IndexOfValue(ByVal Value As String) As Integer
            For i As Integer = 0 To Items.Count - 1
                If GetItemValue(i) = Value Then Return i
            Next
            Return -1
        End Function

        Private Function Field(ByVal Index As Integer, ByVal Member As String) As String
            If Index < 0 OrElse Index >= Items.Count Then Return Nothing
            Dim Item As Object = Items(Index)
            If TypeOf Item Is DataRowView Then
                Dim Rv As DataRowView = DirectCast(Item, DataRowView)
                Return Grid.ToText(If(Member <> "", Rv(Member), Rv(0)))
            End If
            Return Grid.ToText(Item)
        End Function
    End Class

    ' Margins are in inches.
    Public Class PageSetup
        Public Property FirstPageNumber As Integer = 1
        Public Property PrintFixedRow As Boolean = True
        Public Property PrintGridLines As Boolean = True
        Public Property Landscape As Boolean
        Public Property HeaderMargin As Single = 0.5
        Public Property FooterMargin As Single = 0.5
        Public Property LeftMargin As Single = 0.5
        Public Property RightMargin As Single = 0.5
        Public Property BottomMargin As Single = 0.5
        Public Property CenterHeader As String = ""
        Public Property CenterHeaderFont As Font
        Public Property CenterFooter As String = ""
        Public Property CenterFooterFont As Font
    End Class

    Friend Class CellData
        Public Text As String = ""
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Locked As Boolean
        Public Font As Font
        Public FontBold As Boolean
        Public FontUnderline As Boolean
        Public Tag As Object
    End Class

    Friend Class RowData
        Public Height As Integer
        Public ReadOnly Cells As New List(Of CellData)
    End Class

    ' The in-cell editors. Enter, Escape and the vertical keys stay with them so the grid can act on them.
    Friend Class EditTextBox
        Inherits TextBox

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Escape, Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function
    End Class

    Friend Class EditComboBox
        Inherits System.Windows.Forms.ComboBox

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function
    End Class

End Namespace
