' Clears the form's AccessibleDescription when the form raises its own Disposed event.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Text

Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Wired through Handles Me.Disposed, so it runs when the form is disposed without any separate
    ''' AddHandler call.
    ''' </summary>
    Private Sub FrmCustomerBill_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.AccessibleDescription = ""
    End Sub

End Class
