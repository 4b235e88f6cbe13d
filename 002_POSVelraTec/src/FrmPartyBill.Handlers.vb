Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub LVItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVItem.KeyDown
        If e.KeyCode = Keys.Up Then
            If LVItem.Items.Count > 0 AndAlso LVItem.Items(0).Selected = True Then TxtProdName.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            If LVItem.Items.Count > 0 Then
                ' Enter with nothing selected takes the first item.
                If LVItem.SelectedItems.Count = 0 Then LVItem.Items(0).Selected = True
                TxtProdCode.Text = LVItem.SelectedItems(0).SubItems(0).Text
                Get_ProductDetail(False, True)
                LVItem.Items.Clear()
                LVItem.Visible = False
                LblTotalRecords.Visible = False
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            LVItem.Visible = False
            LblTotalRecords.Visible = False
            TxtProdName.Focus()
        ElseIf e.KeyCode = Keys.Back Then
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Typing in the name box reruns the product search (ModuleFun.Find_Product); a name set by
    ''' Get_ProductDetail (from the list or a barcode) does not, as the box has no focus then.
    ''' </summary>
    Private Sub TxtProdName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.TextChanged
        If TxtProdName.Focused Then Find_Product(TxtProdName, LVItem, LstVwHt, LblTotalRecords)
    End Sub

    ''' <summary>
    ''' Down arrow moves from the name box into the product list.
    ''' </summary>
    Private Sub TxtProdName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProdName.KeyDown
        Enter_ProductList(e, LVItem)
    End Sub

    ''' <summary>
    ''' The list keeps Tab, so the Tab the name box sends for Down leaves the focus in the list.
    ''' </summary>
    Private Sub LVItem_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles LVItem.PreviewKeyDown
        If e.KeyCode = Keys.Tab Then e.IsInputKey = True
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Add_Product()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while validating and saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
    End Sub

End Class
