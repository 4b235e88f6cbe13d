Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Save"

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Trim(TxtProdName.Text) = "" Then
            MsgBox("Please Enter Product Name.", MsgBoxStyle.Critical, "...Blank Record")
            TxtProdName.Focus()
            Exit Sub
        End If
        ' Disabled while saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Save_Modify_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The MDI's search turns the caption into "&amp;Modify" when it loads a product; the kit list
    ''' (Fill_KitCombo) depends on the mode, and a loaded product's opening stock, written when it
    ''' was saved, is not asked again (Reset_Form's "&amp;Save " asks it for the next product).
    ''' </summary>
    Private Sub BtnSave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.TextChanged
        If Flag = 1 Then Fill_KitCombo()
        TxtOpStkQty.Enabled = BtnSave.Text <> "&Modify"
    End Sub

    Private Sub FrmProductMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' These characters are swallowed because the screen builds SQL text by joining strings.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

#End Region

#Region "Combos"

    ''' <summary>
    ''' The sub-category list follows the category.
    ''' </summary>
    Private Sub CmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory.SelectedIndexChanged, CmbCategory.LostFocus
        If Flag = 1 Then
            Fill_FastConditionalCombo("M_SubCatMaster", "CatId='" & Trim(CmbCategory.SelectedValue) & "'", CmbSubCat, "SubCatName", "SubCatName", "SubCatId", False, "ALL", "-- No Sub Category Found --", False, False, True, False)
        End If
    End Sub

    Private Sub CmbBarType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarType.LostFocus
        ' A new product gets the next barcode number, and "BRC" + number when no barcode is typed.
        Get_MaxBarCode(True)
    End Sub

    Private Sub CmbIsExpirable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbIsExpirable.SelectedIndexChanged
        ' Dates are asked only for an expirable product.
        DTPMfgDate.Enabled = Trim(UCase(CmbIsExpirable.SelectedValue & "")) = "Y"
        DTPExpDate.Enabled = DTPMfgDate.Enabled
    End Sub

    ''' <summary>
    ''' The kit rate applies only to a kit product.
    ''' </summary>
    Private Sub CmbKitProd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKitProd.SelectedIndexChanged, CmbKitProd.LostFocus
        If Flag = 1 Then
            CmbKitRate.Enabled = Trim(UCase(CmbKitProd.SelectedValue & "")) = "Y"
            If CmbKitRate.Enabled = False Then CmbKitRate.SelectedValue = "N"
        End If
    End Sub

    Private Sub LblAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAddNew.Click, LblAddNew1.Click
        ' "New" beside the category opens the category master, beside the sub-category its master.
        FrmMDINew.PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        If sender Is LblAddNew Then ModuleFun.Open_Form(FrmCategoryMaster) Else ModuleFun.Open_Form(FrmSubCategoryMaster)
        FrmMDINew.PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        CmbCategory.Focus()
    End Sub

#End Region

#Region "Discount"

    ''' <summary>
    ''' Discount(%) may not pass 100; its value in rupees is worked out on the D.P.
    ''' </summary>
    Private Sub TxtDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged, TxtDiscPer.LostFocus, TxtDP.TextChanged
        If Val(TxtDiscPer.Text) > 100 Then
            MsgBox("Discount(%) Can't be Greater than 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtDiscPer.Text = 0
            TxtDiscPer.SelectAll()
            TxtDiscPer.Focus()
        End If
        TxtDiscInRs.Text = Math.Round(Val(TxtDP.Text) * Val(TxtDiscPer.Text) / 100, 2)
    End Sub

    Private Sub TxtDiscPer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.MouseHover
        ToolTip1.SetToolTip(sender, "Discount on D.P.: Rs. " & Val(TxtDiscInRs.Text))
    End Sub

    Private Sub TxtDiscPer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.MouseLeave
        ToolTip1.SetToolTip(sender, "")
    End Sub

#End Region

#Region "Name, Code And Message"

    Private Sub TxtProdName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.GotFocus
        TxtProdName.SelectAll()
    End Sub

    ''' <summary>
    ''' A new product whose name is already registered shows it in the message panel.
    ''' </summary>
    Private Sub TxtProdName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.LostFocus
        LblMsg.Text = ""
        If BtnSave.Text <> "&Modify" And Trim(TxtProdName.Text) <> "" Then
            If Get_FastSingleData(Sv_TblNm, "ProductName='" & Replace(Trim(TxtProdName.Text), "'", "''") & "'", "", "ProdId", "") <> "" Then
                LblMsg.Text = "Product Name Already Exists."
            End If
        End If
    End Sub

    Private Sub TxtUserProdCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUserProdCode.LostFocus
        If BtnSave.Text <> "&Modify" And Trim(TxtUserProdCode.Text) <> "" Then
            If Check_DuplicateRecord(Sv_TblNm, "UserProdId", Trim(TxtUserProdCode.Text)) = True Then
                LblMsg.Text = "Product Code Already Exists."
                TxtUserProdCode.Text = ""
                TxtUserProdCode.Focus()
            End If
        End If
    End Sub

    Private Sub LblMsg_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMsg.MouseHover
        ToolTip1.SetToolTip(LblMsg, LblMsg.Text)
    End Sub

    ''' <summary>
    ''' Load starts TmrShwMsg: the message panel is shown, its text blinking, while there is a
    ''' message.
    ''' </summary>
    Private Sub TmrShwMsg_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrShwMsg.Tick
        PnlMsg.Visible = Trim(LblMsg.Text) <> ""
        If PnlMsg.Visible Then LblMsg.Visible = (Date.Now.Second Mod 2 = 0)
    End Sub

#End Region

End Class
