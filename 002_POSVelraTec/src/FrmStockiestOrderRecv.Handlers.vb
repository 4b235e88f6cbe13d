Partial Public Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmStockiestOrderRecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is left to the grids, which move between their cells on it.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
        End If
        If e.KeyCode = Keys.F5 Then
            Call Clear()
            Call LoadOrder()
        End If
    End Sub

    ''' <summary>
    ''' Ticking an order (column 1) lists its lines in GridDetail (LoadOrderDetail reads GrRw).
    ''' </summary>
    Private Sub GridData_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridData.CellChange
        GrRw = e.Row : GrCl = e.Col
        If e.Col = 1 Then
            LoadOrderDetail()
            Display()
        End If
    End Sub

    Private Sub GridDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDetail.Leave
        CalculateAmount()
    End Sub

    Private Sub ChkBxWallet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxWallet.CheckedChanged
        ' The wallet is the ordering party's (column 3 of the ticked order).
        TxtWalletAmt.Enabled = ChkBxWallet.Checked
        If ChkBxWallet.Checked Then
            TxtWAvailBal.Text = Get_PartyWalletBalance(Trim(GridData.Cell(GrRw, 3).Text), "A")
            TxtWalletAmt.SelectAll()
            TxtWalletAmt.Focus()
        Else
            TxtWalletAmt.Text = 0
            TxtWAvailBal.Text = 0
            TxtWRemBal.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Cash takes what the wallet does not pay. The wallet amount is capped at the available
    ''' balance; paying more than the bill zeroes it again.
    ''' </summary>
    Private Sub TxtWalletAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtWalletAmt.TextChanged, TxtNetPayable.TextChanged
        If ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > Val(TxtWAvailBal.Text) Then TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
        TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
        TxtCashAmt.Text = Val(TxtNetPayable.Text) - Val(TxtWalletAmt.Text)
        If Val(TxtCashAmt.Text) < 0 Then
            MsgBox("Warning :-" & vbCrLf & "Total Amount: " & Val(TxtNetPayable.Text) & "." & vbCrLf & "Total Payment: " & Val(TxtWalletAmt.Text) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            TxtWalletAmt.Text = 0
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

End Class
