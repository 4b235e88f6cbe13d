' Stands in for the Crystal Reports runtime for .NET (CrystalDecisions.CrystalReports.Engine,
' .Shared and .ReportSource), holding only the types and members POS VelraTec uses. It is a plain
' renderer: the report layouts (.rpt) are not here, so a report keeps what it is given (the rows of
' SetDataSource, the values of SetParameterValue and the texts of its text objects) and shows,
' exports or prints them as plain text: its name, the parameters, the text objects, then the rows
' as a table.
' How a report class declares its layout here:
'  - parameter fields: its Parameter_<name> properties, each returning DataDefinition.ParameterFields(i),
'    give field i the name <name> (so SetParameterValue(i, value) and SetParameterValue(name, value)
'    reach the same field); a value set under any other name adds a field of that name;
'  - sections: its Section properties return ReportDefinition.Sections(i); a section exists from
'    the first time its index is asked for;
'  - text objects: a section's text object exists from the first time its name is asked for in
'    ReportObjects(name), and keeps the Text given to it.
Imports System.Data
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private ReadOnly _ReportDefinition As New ReportDefinition
        Private ReadOnly _DataDefinition As New DataDefinition
        Private ReadOnly Tables As New List(Of DataTable)
        Private _FileName As String = ""

        Public Sub New()
            MyBase.New()
            For Each P As PropertyInfo In Me.GetType().GetProperties()
                If P.Name.StartsWith("Parameter_") AndAlso P.PropertyType Is GetType(IParameterField) AndAlso P.GetIndexParameters().Length = 0 Then
                    Dim Field As ParameterFieldDefinition = TryCast(P.GetValue(Me, Nothing), ParameterFieldDefinition)
                    If Field IsNot Nothing Then Field.Name = P.Name.Substring("Parameter_".Length)
                End If
            Next
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _ReportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return _DataDefinition
            End Get
        End Property

        Public Property FileName() As String
            Get
                Return _FileName
            End Get
            Set(ByVal value As String)
                _FileName = value
            End Set
        End Property

        ' The layout in the file cannot be read here; the file must exist all the same.
        Public Sub Load()
            ' Crystal Reports opens and parses the .rpt here and reports a missing or unreadable
            ' file with its own LoadSaveReportException. This stub only checks that the file
            ' exists and raises FileNotFoundException, so a Catch written for the Crystal
            ' exception type does not see it.
            If Not File.Exists(_FileName) Then Throw New FileNotFoundException("Load report failed: the report file is not found.", _FileName)
        End Sub

        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
            Load()
        End Sub

        ' The report keeps its own copy of the rows, as they are when given.
        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Tables.Clear()
            Tables.Add(dataTable.Copy())
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Tables.Clear()
            For Each Table As DataTable In dataSet.Tables
                Tables.Add(Table.Copy())
            Next
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            _DataDefinition.ParameterFields.Named(name).Value = val
        End Sub

        Public Sub SetParameterValue(ByVal index As Integer, ByVal val As Object)
            _DataDefinition.ParameterFields(index).Value = val
        End Sub

        ' Every format gets the plain text the viewer shows.
        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            ' Crystal Reports writes a file in the chosen format (Word, Excel or PDF). This stub
            ' ignores formatType, so a .pdf or .xls file written here holds plain text that those
            ' programs cannot open as such.
            File.WriteAllText(fileName, ToText())
        End Sub

        ' Prints pages startPageN to endPageN (0 and 0: every page) of the plain text on the
        ' default printer; with no printer installed PrintDocument raises InvalidPrinterException.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Crystal Reports prints the designed pages of the report. Here the pages are
            ' plain-text lines in 8-point Courier New, so startPageN and endPageN count these text
            ' pages, not the layout's.
            Dim Lines() As String = Split(ToText(), vbCrLf)
            Dim Line As Integer = 0, Page As Integer = 0
            Using Doc As New System.Drawing.Printing.PrintDocument, Fnt As New System.Drawing.Font("Courier New", 8)
                Doc.PrinterSettings.Copies = CShort(Math.Max(nCopies, 1))
                Doc.PrinterSettings.Collate = collated
                AddHandler Doc.PrintPage, Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                                              Dim LineHeight As Single = Fnt.GetHeight(e.Graphics)
                                              Do
                                                  Page += 1
                                                  Dim Y As Single = e.MarginBounds.Top
                                                  While Line < Lines.Length AndAlso Y + LineHeight <= e.MarginBounds.Bottom
                                                      If Page >= startPageN Then e.Graphics.DrawString(Lines(Line), Fnt, System.Drawing.Brushes.Black, e.MarginBounds.Left, Y)
                                                      Y += LineHeight
                                                      Line += 1
                                                  End While
                                              Loop While Page < startPageN AndAlso Line < Lines.Length
                                              e.HasMorePages = Line < Lines.Length AndAlso (endPageN = 0 OrElse Page < endPageN)
                                          End Sub
                Doc.Print()
            End Using
        End Sub

        ' The report as plain text, in lines ending in vbCrLf: what the viewer shows and
        ' ExportToDisk writes.
        Friend Function ToText() As String
            Dim Lines As New List(Of String)
            Lines.Add(Me.ToString())
            If _FileName <> "" Then Lines.Add("File: " & _FileName)
            Lines.Add("")
            If _DataDefinition.ParameterFields.Count > 0 Then
                Lines.Add("Parameters:")
                For I As Integer = 0 To _DataDefinition.ParameterFields.Count - 1
                    Dim Field As ParameterFieldDefinition = _DataDefinition.ParameterFields(I)
                    Lines.Add("  " & If(Field.Name = "", "#" & I, Field.Name) & " = " & CellText(Field.Value))
                Next
                Lines.Add("")
            End If
            Dim TextsAt As Integer = Lines.Count
            For I As Integer = 0 To _ReportDefinition.Sections.Count - 1
                For Each Obj As TextObject In _ReportDefinition.Sections(I).ReportObjects.All
                    Lines.Add("  Sections(" & I & ")." & Obj.Name & " = " & Obj.Text)
                Next
            Next
            If Lines.Count > TextsAt Then
                Lines.Insert(TextsAt, "Text objects:")
                Lines.Add("")
            End If
            For Each Table As DataTable In Tables
                Lines.Add(Table.TableName & " (" & Table.Rows.Count & " rows):")
                AppendTable(Lines, Table)
                Lines.Add("")
            Next
            Return String.Join(vbCrLf, Lines) & vbCrLf
        End Function

        Private Shared Sub AppendTable(ByVal Lines As List(Of String), ByVal Table As DataTable)
            Dim Cols As Integer = Table.Columns.Count
            Dim Cells(Table.Rows.Count, Cols - 1) As String
            Dim Widths(Cols - 1) As Integer
            For C As Integer = 0 To Cols - 1
                Cells(0, C) = Table.Columns(C).ColumnName
                For R As Integer = 0 To Table.Rows.Count - 1
                    Cells(R + 1, C) = CellText(Table.Rows(R)(C))
                Next
                For R As Integer = 0 To Table.Rows.Count
                    Widths(C) = Math.Max(Widths(C), Cells(R, C).Length)
                Next
            Next
            For R As Integer = 0 To Table.Rows.Count
                Dim Line As New StringBuilder
                For C As Integer = 0 To Cols - 1
                    If C > 0 Then Line.Append(" | ")
                    Line.Append(Cells(R, C).PadRight(Widths(C)))
                Next
                Lines.Add(Line.ToString().TrimEnd())
                If R = 0 Then
                    Line.Length = 0
                    For C As Integer = 0 To Cols - 1
                        If C > 0 Then Line.Append("-+-")
                        Line.Append(New String("-"c, Widths(C)))
                    Next
                    Lines.Add(Line.ToString())
                End If
            Next
        End Sub

        Private Shared Function CellText(ByVal Value As Object) As String
            If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
            If TypeOf Value Is Byte() Then Return "(" & CType(Value, Byte()).Length & " bytes)"
            Return CStr(Value).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Private _ResourceName As String = ""
        Private _NewGenerator As Boolean
        Private _FullResourceName As String = ""

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return _ResourceName
            End Get
            Set(ByVal value As String)
                _ResourceName = value
            End Set
        End Property

        Public Overridable Property NewGenerator() As Boolean
            Get
                Return _NewGenerator
            End Get
            Set(ByVal value As Boolean)
                _NewGenerator = value
            End Set
        End Property

        Public Overridable Property FullResourceName() As String
            Get
                Return _FullResourceName
            End Get
            Set(ByVal value As String)
                _FullResourceName = value
            End Set
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly _Sections As New Sections

        Friend Sub New()
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return _Sections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly List As New List(Of Section)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While List.Count <= index
                    List.Add(New Section)
                End While
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    Public Class Section
        Private ReadOnly _ReportObjects As New ReportObjects

        Friend Sub New()
        End Sub

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return _ReportObjects
            End Get
        End Property
    End Class

    Public Class ReportObjects
        Friend ReadOnly All As New List(Of TextObject)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                For Each Obj As TextObject In All
                    If String.Equals(Obj.Name, name, StringComparison.OrdinalIgnoreCase) Then Return Obj
                Next
                All.Add(New TextObject(name))
                Return All(All.Count - 1)
            End Get
        End Property
    End Class

    Public MustInherit Class ReportObject
        Private ReadOnly _Name As String

        Friend Sub New(ByVal Name As String)
            _Name = Name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property
    End Class

    Public Class TextObject
        Inherits ReportObject

        Private _Text As String = ""

        Friend Sub New(ByVal Name As String)
            MyBase.New(Name)
        End Sub

        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property
    End Class

    Public Class DataDefinition
        Private ReadOnly _ParameterFields As New ParameterFieldDefinitions

        Friend Sub New()
        End Sub

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return _ParameterFields
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinitions
        Private ReadOnly List As New List(Of ParameterFieldDefinition)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While List.Count <= index
                    List.Add(New ParameterFieldDefinition)
                End While
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property

        Friend Function Named(ByVal Name As String) As ParameterFieldDefinition
            For Each Field As ParameterFieldDefinition In List
                If String.Equals(Field.Name, Name, StringComparison.OrdinalIgnoreCase) Then Return Field
            Next
            List.Add(New ParameterFieldDefinition With {.Name = Name})
            Return List(List.Count - 1)
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Friend Name As String = ""
        Friend Value As Object

        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    Public Enum ExportFormatType
        WordForWindows
        Excel
        PortableDocFormat
    End Enum

    ' Named only in the cached reports' ToolboxBitmap attribute.
    Public Class ExportOptions
    End Class

    ' Passed to ICachedReport.GetCustomizedCacheKey; nothing here builds one.
    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Private Sub New()
        End Sub

        ' How long a cached report is kept; nothing here caches reports.
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(1)
    End Class

End Namespace
