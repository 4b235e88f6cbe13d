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

#Region "Order Lines"

    ''' <summary>
    ''' A batch typed in New Batch (column 5) takes its barcode (column 6) from the barcode master;
    ''' any edit of a line (tick, quantities, rate, discount) recalculates the lines and totals.
    ''' </summary>
    Private Sub GridDetail_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridDetail.CellChange
        If e.Col = 5 Then
            Dim MyRow() As DataRow = Mstr_DS.Tables("M_BarcodeMaster").Select("ProdId='" & Replace(Trim(GridDetail.Cell(e.Row, 2).Text), "'", "''") & "' And BatchNo='" & Replace(Trim(GridDetail.Cell(e.Row, 5).Text), "'", "''") & "'")
            GridDetail.Cell(e.Row, 6).Text = If(MyRow.Length > 0, Trim(MyRow(0)("Barcode").ToString), "")
        End If
        CalculateAmount()
    End Sub

    ''' <summary>
    ''' Recomputes every line from Pur.Rate (11), Recv.Qty (17), T.Disc(%) (23) and tax (28): amount
    ''' (27), trade discount (29), tax (30), total (31) and remaining quantity (22), then the totals.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Am As Double, DiscAmt As Double, TaxAmt As Double
        For Cntr As Integer = 1 To GridDetail.Rows - 1
            Am = GridDetail.Cell(Cntr, 11).DoubleValue * GridDetail.Cell(Cntr, 17).DoubleValue
            DiscAmt = Math.Round(Am * GridDetail.Cell(Cntr, 23).DoubleValue / 100, 2)
            TaxAmt = Math.Round((Am - DiscAmt) * GridDetail.Cell(Cntr, 28).DoubleValue / 100, 2)
            GridDetail.Cell(Cntr, 27).Text = Am
            GridDetail.Cell(Cntr, 29).Text = DiscAmt
            GridDetail.Cell(Cntr, 30).Text = TaxAmt
            GridDetail.Cell(Cntr, 31).Text = Am - DiscAmt + TaxAmt
            GridDetail.Cell(Cntr, 22).Text = GridDetail.Cell(Cntr, 16).DoubleValue - GridDetail.Cell(Cntr, 17).DoubleValue
        Next
        Display_Amount()
    End Sub

#End Region

#Region "Party"

    Private Sub TxtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If (e.KeyCode = Keys.Down) Then
            ' The Down key moves into the lookup grid on the MDI form only when it has rows.
            If FrmMDINew.GridData.Rows > 1 Then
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
