' Extends the party bill form with an offer check that returns False for every product, batch and
' row, and makes Enter in the card combo box move focus like Tab.
Imports System.Web.Services
Imports System.Data.OleDb
Imports Microsoft.Office
Imports VB = Microsoft.VisualBasic

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Globalization.CultureInfo

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        ChkOffer_New = False
    End Function

	Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
		If e.KeyCode = Keys.Enter Then
			' SendKeys sends Tab to the focused control, so the form's tab order decides the next
			' field.
			SendKeys.Send("{Tab}")
		End If
	End Sub

End Class
