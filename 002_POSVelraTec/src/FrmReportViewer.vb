' Shows the report object given to the constructor in the form's viewer, and closes the form on
' Escape.
Imports System.Windows.Forms
Public Class FrmReportViewer
    Public Sub New(ByVal RptObj As Object)
        InitializeComponent()
        ' Must follow InitializeComponent, which creates the viewer control.
        ReportViewer.ReportSource = RptObj
    End Sub
    Private Sub FrmReportViewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
