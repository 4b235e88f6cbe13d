' Stands in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer),
' holding only the members POS VelraTec's FrmReportViewer sets. It shows the report given as
' ReportSource in plain form (see Engine.vb): name, parameters and text objects, then the rows as
' a table, in a read-only text box filling the control.
Imports System.Windows.Forms

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly Page As New TextBox
        Private _ReportSource As Object

        Public Sub New()
            Page.Multiline = True
            Page.ReadOnly = True
            Page.WordWrap = False
            Page.ScrollBars = ScrollBars.Both
            Page.Dock = DockStyle.Fill
            Page.BackColor = System.Drawing.SystemColors.Window
            Page.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)
            Controls.Add(Page)
        End Sub

        ' These are kept as set; the code sets them to their empty values.
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Property ReportSource() As Object
            Get
                Return _ReportSource
            End Get
            Set(ByVal value As Object)
                _ReportSource = value
                If TypeOf value Is CrystalReports.Engine.ReportDocument Then
                    Page.Text = CType(value, CrystalReports.Engine.ReportDocument).ToText()
                ElseIf value Is Nothing Then
                    Page.Text = ""
                Else
                    Page.Text = value.ToString()
                End If
                Page.Select(0, 0)
            End Set
        End Property
    End Class

End Namespace
