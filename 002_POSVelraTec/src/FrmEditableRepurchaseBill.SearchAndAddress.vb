' Loads a bill for editing by its number, shows and hides the address panel, and resets payment
' details when a product change makes the cash amount negative. The address links only toggle the
' panel's visibility. The visibility handler then moves focus to the bill-to address when the
' panel opens, or to remarks when it closes.
Imports POS_VelraTec.GlobalModule
Imports POS_VelraTec.GlobalClass
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Data.SqlClient
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Editors
Imports DevComponents.DotNetBar
Imports NewTexBoxControl

Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Bill Search"
    Private Sub TxtSearchBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Val turns non-numeric text into 0, so blank or invalid input is still passed on as
            ' bill number 0.
            Call Get_BillDetail_For_Edit(Val(sender.text), Val(CmbYear.SelectedValue))
        End If
    End Sub

#End Region

#Region "Address Detail..."
    Private Sub LnkLblHideAdrs_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHideAdrs.LinkClicked
        PnlAddress.Visible = False
    End Sub

    Private Sub PnlAddress_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlAddress.VisibleChanged
        If PnlAddress.Visible = True Then
            TxtBillToAdrs.Focus()
        Else
            TxtRemarks.Focus()
        End If
    End Sub


    Private Sub LnkLblAdrs_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblAdrs.LinkClicked
        PnlAddress.Visible = True
    End Sub

    Private Sub TxtCashAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashAmt.TextChanged
        ' The reset needs both a negative cash amount and the deleting flag. The flag is cleared
        ' before ReSet_Paymode runs, so any text change that ReSet_Paymode causes cannot re-enter
        ' this branch or repeat the message.
        If Val(TxtCashAmt.Text) < 0 And Is_ProductDeleting = True Then
            Is_ProductDeleting = False
            Call ReSet_Paymode()
            MsgBox("Due to product modify/delete, Payment detail has been reset." & vbCrLf & "Kindly refill payment detail (PAYMODE) again.", MsgBoxStyle.Information, "Re-Fill Paymode!!!")
        End If
    End Sub

#End Region

End Class
