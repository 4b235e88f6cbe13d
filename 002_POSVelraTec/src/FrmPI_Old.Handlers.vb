Partial Public Class FrmPI_Old
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Form"

    Private Sub FrmPI_Old_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.AccessibleDescription = ""
    End Sub

    Private Sub FrmPI_Old_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%%';PartyName;" & Val(GrpId_Supplr) & ";N"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        PnlHdr.Width = MDI_Width
        GridData.Width = MDI_Width - 10
        LstVwWid = 442
        LstVwHt = 87
        Load_GridProperties()
        ' The product list shows only while a name is being searched.
        LVItem.Visible = False
        PnlBorder.Tag = " Alt+A - Add Product." & vbCrLf & " Alt+R - Reset." & vbCrLf & " Ctrl+Del - Delete Row."
        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        Reset_Form(True)
        Flag = 1
        TxtProdName.Enabled = True
        TxtBarcode.Enabled = False
        TxtSType.Text = "P"
        Me.Cursor = Cursors.Default
        TxtSupplierName.Focus()
    End Sub

    ''' <summary>
    ''' Sets up the 14 invoice columns of GridData in the order Save_Record and
    ''' Display_InvoiceAmount read them (header row plus one blank line).
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;Pur.Rate;MRP;DP;Barcode;Qty;Disc(%);Disc Amt;Amount;Cash Disc;Tax(%);Tax Amt;Total Amt"
        Dim Wdth_Name As String = "70;180;70;60;60;90;50;55;60;80;0;50;60;90"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

    Private Sub FrmPI_Old_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
        If TxtBarcode.Focused = False And Trim(TxtSType.Text) = "B" Then TxtBarcode.Focus()
    End Sub

    ''' <summary>
    ''' PnlBorder covers the form, so a click on the invoice lands on it rather than on the form.
    ''' </summary>
    Private Sub FrmPI_Old_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, PnlBorder.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub

    Private Sub FrmPI_Old_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter And Not TxtProdName.Focused Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then
            ' Escape first hides an open product list instead of closing.
            If LVItem.Visible = True Then
                LVItem.Visible = False : NotClose_ActiveFrm = True
                TxtProdName.SelectAll()
                TxtProdName.Focus()
            ElseIf MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                Me.Close()
            Else
                TxtSupplierName.SelectAll()
                TxtSupplierName.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then Reset_Form(True)
    End Sub

#End Region

#Region "Supplier And Party"

    ' The names are looked up in the MDI's search grid (Get_ActiveFormDtl); picking a row there
    ' fills the boxes whose Tag is its column (Active_ModifyMode): suppliers for group 5, parties
    ' otherwise.
    Private Sub TxtSupplierName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSupplierName.TextChanged
        GrpId_TempActive = GrpId_Supplr
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_TempActive) & "' And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & GrpId_TempActive & ";Y"
        FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub

    Private Sub TxtPartyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        GrpId_TempActive = GrpId_Depot
        Me.AccessibleName = "M_LedgerMaster;" & Grp_NotSupplrTranport & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & GrpId_TempActive & ";Y"
        FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub

    Private Sub TxtSupplierName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSupplierName.KeyDown, TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Down moves into the MDI's search grid only when it has rows.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

#End Region

#Region "Product Line"

    ''' <summary>
    ''' Lists under the name box the products found by the bills' shared search
    ''' (ModuleFun.Find_Product) and selects the first.
    ''' </summary>
    Private Sub TxtProdName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.TextChanged
        ' Once a product is taken (its code filled) the name no longer searches.
        If Trim(TxtProdCode.Text) = "" Then Find_Product(TxtProdName, LVItem, LstVwHt) Else LVItem.Items.Clear() : LVItem.Visible = False
        If LVItem.Visible Then LVItem.Items(0).Selected = True
    End Sub

    ''' <summary>
    ''' Up and Down move through the product list while typing; Enter takes the selected product.
    ''' </summary>
    Private Sub TxtProdName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProdName.KeyDown
        If LVItem.Visible = False Or LVItem.Items.Count = 0 Then Exit Sub
        Dim Idx As Integer = 0
        If LVItem.SelectedItems.Count > 0 Then Idx = LVItem.SelectedItems(0).Index
        If e.KeyCode = Keys.Down And Idx < LVItem.Items.Count - 1 Then LVItem.Items(Idx + 1).Selected = True : e.Handled = True
        If e.KeyCode = Keys.Up And Idx > 0 Then LVItem.Items(Idx - 1).Selected = True : e.Handled = True
        If e.KeyCode = Keys.Enter Then
            TxtProdCode.Text = LVItem.Items(Idx).SubItems(0).Text
            LVItem.Visible = False
            Get_ProductDetail(False)
            LVItem.Items.Clear()
        End If
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        TxtQty.SelectAll()
    End Sub

    ''' <summary>
    ''' Amount = purchase rate x quantity, less the line discount, then the tax on the rest.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtQty.LostFocus
        TxtAmt.Text = Val(TxtPurRate.Text) * Val(TxtQty.Text)
        TxtDiscAmt.Text = Math.Round(Val(TxtAmt.Text) * Val(TxtDiscPer.Text) / 100, 2)
        TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
        Calc_LineTax()
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged, TxtDiscPer.LostFocus
        If Val(TxtDiscPer.Text) > 100 Then
            MsgBox(TxtDiscPer.MyText & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtDiscPer.Text = 0
            TxtDiscPer.SelectAll()
            TxtDiscPer.Focus()
            Exit Sub
        End If
        TxtDiscAmt.Text = Math.Round(Val(TxtAmt.Text) * Val(TxtDiscPer.Text) / 100, 2)
        TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
        Calc_LineTax()
    End Sub

    ''' <summary>
    ''' Tax on the amount after discount, and the line total.
    ''' </summary>
    Private Sub Calc_LineTax()
        TxtTaxAmt.Text = Math.Round(Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text) / 100, 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text), 2)
    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        ' A discount equal to the amount is allowed; only a larger one is rejected.
        If Val(TxtDiscAmt.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtDiscAmt.SelectAll()
            TxtDiscAmt.Focus()
        ElseIf Val(TxtAmt.Text) > 0 Then
            TxtDiscPer.Text = Math.Round(Val(TxtDiscAmt.Text) * 100 / Val(TxtAmt.Text), 3)
        End If
    End Sub

    ''' <summary>
    ''' Puts the product line into GridData: the row of the same product and barcode is overwritten,
    ''' otherwise a row is added (a blank last row is reused). The totals follow.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Rw As Integer = 0
        If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Then
            MsgBox("Please Enter Product Name.", MsgBoxStyle.Critical, "...Blank Record")
            TxtProdName.Focus()
            Exit Sub
        End If
        ' A blank or zero quantity counts as one unit.
        If Val(TxtQty.Text) <= 0 Then TxtQty.Text = 1
        For r As Integer = 1 To GridData.Rows - 1
            If Trim(GridData.Cell(r, 1).Text) = Trim(TxtProdCode.Text) And Trim(GridData.Cell(r, 6).Text) = Trim(TxtBarcode.Text) Then Rw = r
        Next
        If Rw = 0 Then
            If Trim(GridData.Cell(GridData.Rows - 1, 1).Text) <> "" Then GridData.Rows += 1
            Rw = GridData.Rows - 1
        End If
        GridData.Cell(Rw, 1).Text = Trim(TxtProdCode.Text)
        GridData.Cell(Rw, 2).Text = Trim(TxtProdName.Text)
        GridData.Cell(Rw, 3).Text = Val(TxtPurRate.Text)
        GridData.Cell(Rw, 4).Text = Val(TxtMRP.Text)
        GridData.Cell(Rw, 5).Text = Val(TxtDP.Text)
        GridData.Cell(Rw, 6).Text = Trim(TxtBarcode.Text)
        GridData.Cell(Rw, 7).Text = Val(TxtQty.Text)
        GridData.Cell(Rw, 8).Text = Val(TxtDiscPer.Text)
        GridData.Cell(Rw, 9).Text = Val(TxtDiscAmt.Text)
        GridData.Cell(Rw, 10).Text = Val(TxtDiscLessAmt.Text)
        GridData.Cell(Rw, 11).Text = 0
        GridData.Cell(Rw, 12).Text = Val(TxtTaxPer.Text)
        GridData.Cell(Rw, 13).Text = Val(TxtTaxAmt.Text)
        GridData.Cell(Rw, 14).Text = Val(TxtTotalAmt.Text)
        Display_InvoiceAmount()
        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtBarcode.Text = "" : TxtBarcode.Focus()
        Else
            TxtProdName.Text = "" : TxtProdName.Focus()
        End If
    End Sub

#End Region

#Region "Grid And Buttons"

    Private Sub GridData_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridData.CellChange
        Display_InvoiceAmount()
    End Sub

    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        ' Ctrl+Del deletes the active row, as the "Delete Row" label does.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control And GridData.ActiveCell.Row > 0 Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                GridData.Row(GridData.ActiveCell.Row).Delete()
                Display_InvoiceAmount()
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while validating and saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Reset_Form(True)
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
    End Sub

    Private Sub BtnCancel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.LostFocus
        If LVItem.Visible = True Then LVItem.Visible = False
    End Sub

#End Region

End Class
