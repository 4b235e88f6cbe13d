' Loads a bill for editing when Enter is pressed in the bill-number box, using the year selected
' in CmbYear, and lets two links show or hide the address panel. Focus follows the panel: showing
' it focuses the bill-to address, hiding it focuses remarks.
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtSearchBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Val reads only leading digits, so "12a" loads bill 12 and non-numeric text passes 0.
            Get_BillDetail_For_Edit(Val(sender.text), Val(CmbYear.SelectedValue))
        End If
    End Sub

    Private Sub LnkLblHideAdrs_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHideAdrs.LinkClicked
        PnlAddress.Visible = False
    End Sub

    Private Sub PnlAddress_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlAddress.VisibleChanged
        If PnlAddress.Visible Then
            TxtBillToAdrs.Focus()
        Else
            TxtRemarks.Focus()
        End If
    End Sub

    Private Sub LnkLblAdrs_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblAdrs.LinkClicked
        PnlAddress.Visible = True
    End Sub
End Class
