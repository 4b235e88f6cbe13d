' Keeps the discount bill's card checkbox label and tooltips in step with the card combo box, but
' card events act only while Flag is 1.
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Object
Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub CmbCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        If Flag = 1 Then
            ' Codes other than CC or DB leave the Tag as it was, though the lines below still take
            ' the new code.
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            ElseIf Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                ChkBxDrCrCard.Tag = "Dr. Card"
            End If
            ' A value " cc" becomes "CC", so the text reads "By Card (CC)".
            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" & Trim(UCase(CmbCard.SelectedValue)) & ")"
        End If
    End Sub
    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        If Flag = 1 Then
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub
    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ' Unlike the card combo, this tooltip is set on every hover, whatever Flag holds.
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub
End Class
