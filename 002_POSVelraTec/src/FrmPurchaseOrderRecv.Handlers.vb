Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Order Grid"

    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        ' Load_OrderDetail moves to the detail column before this one (cl - 1).
        cl = e.Col
    End Sub

    ''' <summary>
    ''' Ticking or unticking an order (column 1) shows or clears its lines in GridDetail.
    ''' </summary>
    Private Sub GridData_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridData.CellChange
        If e.Col = 1 Then
            Load_OrderDetail()
            Display_Amount()
        End If
    End Sub

#End Region

#Region "Party"

    Private Sub TxtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If (e.KeyCode = Keys.Down) Then
            ' The Down key moves into the lookup grid on the MDI form only when it has rows.
            If FrmMDINew.GridData.Rows > 0 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus
        If Me.TxtPartyName.Text = "" Then Me.TxtPartyCode.Text = ""
        If Not (Me.TxtPartyCode.Text = "") Then Me.AccessibleName = "M_LedgerMaster;" & Grp_NotSupplrTranport & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & (0) & ";N"
        If Not (Me.TxtPartyCode.Text = "") Then FrmMDINew.Active_ModifyMode(True)
    End Sub

    ''' <summary>
    ''' The delivery party is searched among the parties that are neither suppliers nor
    ''' transporters, as the party bill searches them.
    ''' </summary>
    Private Sub TxtPartyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        GrpId_TempActive = GrpId_Depot
        Me.AccessibleName = "M_LedgerMaster;" & Grp_NotSupplrTranport & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & (GrpId_TempActive) & ";Y"
        FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub

#End Region

End Class
