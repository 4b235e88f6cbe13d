' Prepares the product master form when it opens. It fills the category, sub-category,
' barcode-type and GST combos from master tables, and loads the Yes/No, status and item-type
' choices through Obj_Cls helpers. Kit controls are shown only when Allow_KitBilling is set, and
' then the form is reset. Fill_KitCombo lists active kits, choosing its filter by whether the save
' button reads "&Modify".
Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmProductMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "LOADCMB;" & "M_ProductMaster" & ";" & "ProdId,ProductName;Y"
        StyleManager.Style = StyleType
        TxtProdCommssn.Enabled = False

        Fill_FastConditionalCombo("M_CatMaster", "", CmbCategory, "CatName", "CatName", "CatId", False, "ALL", "-- No Category Found --", False, False, True, False) 'CATEGORY CHANGE COMBO

        Fill_FastConditionalCombo("M_SubCatMaster", "CatId='" & Trim(CmbCategory.SelectedValue) & "'", CmbSubCat, "SubCatName", "SubCatName", "SubCatId", False, "ALL", "-- No Sub Category Found --", False, False, True, False) 'SUB-CATEGORY CHANGE COMBO


        Fill_FastConditionalCombo("Tbl_BarcodeType", "", CmbBarType, "Dis", "Dis", "Val", False, "ALL", "-- No Type Found --", False, False, True, False)

        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Obj_Cls.Combo_YesNo(CmbKitProd, Me, False)
        Obj_Cls.Combo_YesNo(CmbOnWbSite, Me, False)
        Obj_Cls.Combo_YesNo(CmbIsExpirable, Me, False)
        Obj_Cls.Combo_YesNo(CmbSpclOffer, Me, False)
        Obj_Cls.Combo_YesNo(CmbHotSell, Me, False)
        Obj_Cls.Combo_YesNo(CmbIsForPC, Me, False)
        Obj_Cls.Combo_YesNo(CmbIsFlexible, Me, False)
        Obj_Cls.Combo_YesNo(CmbKitRate, Me, False)
        Obj_Cls.Combo_YesNo(CmbMsgStatus, Me, False)
        Obj_Cls.Combo_YesNo(CmbVoucherProd, Me, False)
        Obj_Cls.Combo_ItemType(CmbItemType, Me, False)
        Obj_Cls.Combo_YesNo(CmbIssuePin, Me, False)

        ' The issue-pin and kit labels and combos all follow the single Allow_KitBilling setting.
        LblIssuePin.Visible = Allow_KitBilling
        CmbIssuePin.Visible = Allow_KitBilling
        LblKit.Visible = Allow_KitBilling
        CmbKit.Visible = Allow_KitBilling
        LblUOM.Text = "UOM:"
        LblHSNCode.Text = "HSN Code:"

        LblHSNCode.Text = "HSN Code:"
        TxtHSNCode.MaxLength = 8
        ' Only tax types whose Prefix starts with G are listed, each showing FullTaxType with
        ' TaxValue as its value.
        Fill_FastConditionalCombo("M_TaxTypeMaster", "Prefix Like'G%'", CmbGST, "FullTaxType", "FullTaxType", "TaxValue", False, "ALL", "-- No Type Found --", False, False, True, False)
        Flag = 1

        Reset_Form()

        TmrShwMsg.Start()
        PicProduct.SizeMode = PictureBoxSizeMode.StretchImage
        PnlBorder.Tag = " F6 - Create New Category." & vbCrLf & " F7 - Create New Sub-Category."
        Set_Contorl_Captions()
        Me.Refresh()
    End Sub

    Private Sub Fill_KitCombo()
        Dim Str1 As String
        Str1 = ""
        ' When creating, kits already linked to any product are left out. In modify mode the
        ' filter is dropped, so the edited product's own kit can still be chosen.
        If BtnSave.Text <> "&Modify" Then
            Str1 = " AND KitId Not In(Select KitId From M_ProductMaster)"

        End If
        ' Str1 begins with " AND", so it joins the ActiveStatus condition or adds nothing.
        Sql = "Select KitId,KitName From M_KitUnitMaster Where ActiveStatus='Y'" & Str1
        Fill_ConditionalCombo(Sql, "KitName", "KitId", "Kt", CmbKit, False, "", "", "-- No Kit Found --", "", "", "")

    End Sub

End Class
