Partial Public Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Parent Product Grid"

    ''' <summary>
    ''' Double-click or Enter on a parent row copies it into the entry line, where ADD writes it
    ''' back.
    ''' </summary>
    Private Sub GrdParentProd_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GrdParentProd.DoubleClick
        Dim r As Integer = GrdParentProd.ActiveCell.Row
        If r > 0 AndAlso Trim(GrdParentProd.Cell(r, 1).Text) <> "" Then Fill_ParentProd(r)
    End Sub

    Private Sub GrdParentProd_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdParentProd.KeyDown
        Dim r As Integer = GrdParentProd.ActiveCell.Row
        If e.KeyCode = Keys.Enter Then
            If r > 0 AndAlso Trim(GrdParentProd.Cell(r, 1).Text) <> "" Then Fill_ParentProd(r)
        End If
        ' Label12: "Press Ctrl + Del to Delete Row".
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control And r > 0 Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                GrdParentProd.Row(r).Delete()
            End If
        End If
    End Sub

    Private Sub GrdParentProd_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GrdParentProd.RowColChange
        ToolTip1.SetToolTip(GrdParentProd, GrdParentProd.Cell(e.Row, 2).Text)
        TmBlink1.Start()
    End Sub

#End Region

    ''' <summary>
    ''' The offer picked in the MDI's search (F3) comes in through TxtUID: it becomes the offer to
    ''' modify and is loaded.
    ''' </summary>
    Private Sub TxtUID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUID.TextChanged
        If Not IsModify_ActiveForm Then Exit Sub
        ModifyOfferUID = Val(TxtUID.Text)
        Modify_UID = ModifyOfferUID
        Get_OfferDetail()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

#Region "Free Product Grid"

    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        ' KeyPress, CellChanging and CheckDuplicate read rw and cl, so they are kept current here.
        rw = e.Row : cl = e.Col
    End Sub

    ''' <summary>
    ''' A product code typed in column 1 loads its batches (FillComboBatch, which also fills the
    ''' name, DP and MRP), unless the product is already in the grid.
    ''' </summary>
    Private Sub dtInward_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles dtInward.CellChange
        rw = e.Row : cl = e.Col
        If e.Col = 1 And Trim(dtInward.Cell(e.Row, 1).Text) <> "" Then
            If CheckDuplicate() = False Then FillComboBatch(Trim(dtInward.Cell(e.Row, 1).Text), dtInward.ComboBox(2))
        End If
    End Sub

    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        ' There is always a line to type a new free product on.
        If dtInward.Rows = 1 Then dtInward.Rows = 2
        TmBlink.Start()
    End Sub

    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        Dim r As Integer = dtInward.ActiveCell.Row
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control And r > 0 Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                dtInward.Row(r).Delete()
            End If
        End If
        ' Enter on the last row of a filled line opens the next line.
        If e.KeyCode = Keys.Enter And r = dtInward.Rows - 1 And Trim(dtInward.Cell(r, 1).Text) <> "" Then
            dtInward.Rows += 1
            dtInward.Cell(dtInward.Rows - 1, 1).SetFocus()
        End If
    End Sub

    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' A last line left without a product is dropped again; at least one line stays.
        If e.Row = dtInward.Rows - 1 And Trim(dtInward.Cell(e.Row, 1).Text) = "" And dtInward.Rows > 2 Then
            dtInward.Rows = dtInward.Rows - 1
        End If
    End Sub

    ''' <summary>
    ''' Leaving the free products rewrites each line's remarks from the parent and free products
    ''' (Gen_OfferStr needs at least one parent row).
    ''' </summary>
    Private Sub dtInward_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.Leave
        If GrdParentProd.Rows > 1 AndAlso Trim(GrdParentProd.Cell(1, 1).Text) <> "" Then Gen_OfferStr()
    End Sub

#End Region

#Region "Dates And Hints"

    Private Sub dtpOfferFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpOfferFrom.KeyDown, dtpOfferTo.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    ' The hint labels blink a few times when their grid is entered: TmBlink the F6 hint
    ' (Label10), TmBlink1 the Ctrl + Del hint (Label12).
    Private Sub TmBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmBlink.Tick
        Blink_Hint(TmBlink, Label10)
    End Sub

    Private Sub TmBlink1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmBlink1.Tick
        Blink_Hint(TmBlink1, Label12)
    End Sub

    Private Sub Blink_Hint(ByVal Tmr As System.Windows.Forms.Timer, ByVal Lbl As Label)
        Tmr.Interval = 300
        If Lbl.ForeColor = Color.Red Then Lbl.ForeColor = Color.DimGray Else Lbl.ForeColor = Color.Red
        ' Six ticks make three blinks; the label ends in its own colour.
        Tmr.Tag = Val(Tmr.Tag & "") + 1
        If Val(Tmr.Tag) >= 6 Then
            Tmr.Stop()
            Tmr.Tag = 0
            Lbl.ForeColor = Color.DimGray
        End If
    End Sub

#End Region

End Class
