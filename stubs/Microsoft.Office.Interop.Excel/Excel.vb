' Stands in for Microsoft Excel as POS VelraTec drives it through Microsoft.Office.Interop.Excel
' (EXPORT_TO_EXCEL and FrmTest.ExportToExcel), holding only the members they call. There is no Excel
' here: a workbook keeps the cell values it is given, and SaveAs/Save write them to the file as
' tab-separated text (one line per row, from row 1 and column 1 to the last cell written), which
' Excel and any text reader can open.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public Property AlertBeforeOverwriting As Boolean = True
        Public Property Caption As String = ""

        Private ReadOnly _Workbooks As New Workbooks

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return _Workbooks
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook() As Workbook
            Get
                Return _Workbooks.Active
            End Get
        End Property

        ' Cells and Columns of the application are those of the active sheet.
        Public ReadOnly Property Cells() As Range
            Get
                Return ActiveSheetOrFail().Cells
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return ActiveSheetOrFail().Columns
            End Get
        End Property

        ' Closes every workbook without saving it.
        Public Sub Quit()
            _Workbooks.Close()
        End Sub

        Private Function ActiveSheetOrFail() As Worksheet
            If _Workbooks.Active Is Nothing Then Throw New InvalidOperationException("No workbook is open.")
            Return _Workbooks.Active.ActiveSheet
        End Function
    End Class

    Public Class Workbooks
        Private ReadOnly Books As New List(Of Workbook)
        Private Added As Integer
        Friend Active As Workbook

        Friend Sub New()
        End Sub

        ' A new workbook with one empty sheet; it becomes the active workbook.
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Added += 1
            Active = New Workbook(Me, "Book" & Added)
            Books.Add(Active)
            Return Active
        End Function

        Public Sub Close()
            Books.Clear()
            Active = Nothing
        End Sub

        Friend Sub Remove(ByVal Book As Workbook)
            Books.Remove(Book)
            If Active Is Book Then Active = If(Books.Count > 0, Books(Books.Count - 1), Nothing)
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly Owner As Workbooks
        Private ReadOnly Sheet As New Worksheet
        Private FullName As String

        Friend Sub New(ByVal Owner As Workbooks, ByVal Name As String)
            Me.Owner = Owner
            FullName = Path.Combine(Environment.CurrentDirectory, Name & ".xls")
        End Sub

        Public ReadOnly Property ActiveSheet() As Object
            Get
                Return Sheet
            End Get
        End Property

        ' Only the file name is used; the format and the other options do not apply to text.
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            If Filename IsNot Nothing AndAlso Not TypeOf Filename Is System.Reflection.Missing Then FullName = Path.GetFullPath(CStr(Filename))
            Save()
        End Sub

        Public Sub Save()
            File.WriteAllText(FullName, Sheet.ToText())
        End Sub

        ' Closes without saving.
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            Owner.Remove(Me)
        End Sub
    End Class

    Public Interface _Worksheet
    End Interface

    Public Class Worksheet
        Implements _Worksheet

        Private ReadOnly Values As New Dictionary(Of Long, Object)
        Private LastRow, LastCol As Integer

        Public ReadOnly Property Cells() As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        Friend Property Value(ByVal Row As Integer, ByVal Col As Integer) As Object
            Get
                Dim V As Object = Nothing
                Values.TryGetValue(CLng(Row) << 16 Or Col, V)
                Return V
            End Get
            Set(ByVal V As Object)
                If Row < 1 OrElse Col < 1 OrElse Col > 65535 Then Throw New ArgumentOutOfRangeException("Cells", "Row and column start at 1.")
                Values(CLng(Row) << 16 Or Col) = V
                LastRow = Math.Max(LastRow, Row)
                LastCol = Math.Max(LastCol, Col)
            End Set
        End Property

        Friend Function ToText() As String
            Dim Text As New System.Text.StringBuilder
            For R As Integer = 1 To LastRow
                For C As Integer = 1 To LastCol
                    If C > 1 Then Text.Append(vbTab)
                    Dim V As Object = Value(R, C)
                    If V IsNot Nothing Then Text.Append(Replace(Replace(Replace(CStr(V), vbCr, " "), vbLf, " "), vbTab, " "))
                Next
                Text.Append(vbCrLf)
            Next
            Return Text.ToString()
        End Function
    End Class

    ' The cells of a sheet (Cells, Columns, Cells(row, col)); only whole-sheet use is made of it
    ' besides putting a value in a cell.
    Public Class Range
        Private ReadOnly Sheet As Worksheet

        Friend Sub New(ByVal Sheet As Worksheet)
            Me.Sheet = Sheet
        End Sub

        ' Cells(row, col) = value puts the value in that cell; read, Cells(row, col) gives a range
        ' whose Font the code sets.
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Return New Range(Sheet)
            End Get
            Set(ByVal value As Object)
                Sheet.Value(CInt(RowIndex), CInt(ColumnIndex)) = value
            End Set
        End Property

        Public ReadOnly Property Font() As Font
            Get
                Return New Font
            End Get
        End Property

        ' Column widths do not exist in a text file.
        Public Sub AutoFit()
        End Sub
    End Class

    ' Bold cannot be shown in a text file either, so the setting is not kept.
    Public Class Font
        Public Property Bold As Boolean
    End Class

End Namespace
