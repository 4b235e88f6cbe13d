' Sets up the customer bill form and routes its keys and buttons. Load sizes the panels to the
' MDI, builds the 41-column grid, fills the invoice type, tax type, bank, card, state and customer
' type combos, dates the bill from the server and resets the payment panel. Product picking runs
' from the name box, searched as it is typed, into LVItem, whose Enter loads the chosen product.
' Add and Save each run their own validation first. Escape hides an open product list before it
' offers to close the form.
Imports DevComponents.DotNetBar

Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmCustomerBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "TRN" & ";" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        Me.AccessibleName = "M_LedgerMaster;" & "GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Trim(sender.Text) & "%'" & ";PartyName;" & 0 & ";N"
        StyleManager.Style = StyleType 'COLOR CHANGE

        ' The header, grid and deleted-line label take the MDI's width, and the tax detail height
        ' is the MDI height less 65.
        PnlHdr.Width = MDI_Width
        Frm_TaxDtlHght = MDI_Height - 65
        LstVwWid = 442
        LstVwMinWid = 236
        LstVwHt = 87
        GridData.Width = MDI_Width - 10
        LblPrdDltLine.Width = MDI_Width
        ' The bill date is set from the server date, so the user cannot back-date a bill.
        Me.DTPDate.Enabled = False
        Call Load_GridProperties()
        PnlBorder.Tag = " Alt+A - Add Barcode." & vbCrLf & " Alt+R - Reset." & vbCrLf & " Alt+F - Refresh Current Record." & vbCrLf & " Delete - Hide Product List."
        Me.ChkBxSMS.Visible = False : Me.ChkBxSMS.Checked = True 'SMS Sent Permission 

        ' An empty condition keeps every invoice type, and the last True selects the login party's
        ' own type.
        Call Obj_Cls.Combo_InvoiceType(Me.CmbInvoiceType, Me, "", False, True)
        ' All tax types are listed, with intra-state selected as the starting choice.
        Call Obj_Cls.Combo_TaxTypeSummary(Me.CmbTaxType, Me, False, False)
        Me.CmbTaxType.SelectedValue = _Txt_TaxType_Prfx_IntraState
        Me.LblSGST.Text = "SGST/UTGST"
        Me.LblCGST.Text = "CGST"
        Me.LblIGST.Text = "IGST"
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
        Me.LblCGSTAmt.Text = "CGST Amt(+)"
        Me.LblIGSTAmt.Text = "IGST Amt(+)"
        ' The cheque and DD bank combos get the same bank list as the bank combo; the card combo
        ' is limited to the CC and DB pay modes.
        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbChqBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbDDBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_PayModeMaster", "Prefix IN('CC','DB')", CmbCard, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)
        Fill_FastConditionalCombo("M_StateDivMaster", "", CmbState, "StateName", "StateName", "StateCode", False, "ALL", "-- No State Found --", False, False, True, False)
        ' The customer's state starts as the seller's own state.
        CmbState.SelectedValue = Val(SoldByStateCode)
        ' The state code box follows the selected state, so a new bill begins as an in-state sale.
        TxtPartyStateCode.Text = Val(CmbState.SelectedValue)

        ' The first customer type is selected before Set_CustomerTypeStatus applies it, so that
        ' call sees a chosen type.
        Call Fill_CustomerTypeCombo()
        CmbType.SelectedIndex = 0
        Call Set_CustomerTypeStatus()

        Me.PnlPayMode.Visible = False
        Me.PnlPrint.Visible = False
        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        Call ReSet_Paymode()
        Call Set_Contorl_Captions()
        Call Show_CommssnOnSale()
        Flag = 1

        Me.TxtProdName.Enabled = True
        ' Products start out picked by name (SType "P"), so the barcode box stays disabled.
        Me.TxtBarcode.Enabled = False
        Me.TxtSType.Text = "P"
        ChkBxGenGSTR.Visible = SoldByIsHO
        Me.Cursor = Cursors.Default
        Call Check_MinStock() 'FOR CHECK MIN STOCK LIMIT
        Call Load_LoanAvailProdInStockProducts()
    End Sub

    ''' <summary>
    ''' Sets up the 41 bill columns of GridData that Add_Product fills (header row plus one blank
    ''' line). The numbers match the ClmNo_ constants; a width of 0 keeps a column out of view.
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;MRP;DP;Rate;Batch No;Barcode;B.V.;C.V.;P.V.;R.P.;FPoint;Qty;Total B.V.;Total C.V.;Total P.V.;Total R.P.;Total FPoint;" & _
                                 "VDisc.;Total VDisc.;Disc(%);Disc Amt;Commssn(%);Commssn Amt;Net Amount;Taxable Amt;Tax Type;SGST(%);SGST Amt;Total Amount;Offer UID;Offer Row;" & _
                                 "IsKit;Prod Type;HSN Code;UOM;CGST(%);CGST Amt;IGST(%);IGST Amt;Total Tax Amt"
        ' Widths pair with the headers by position. The 13th is 50 for Qty, while the point
        ' columns (8 to 12), their totals (14 to 18), VDisc, commission, offer, IsKit and Prod
        ' Type get 0 and stay hidden.
        Dim Wdth_Name As String = "70;180;60;60;60;80;90;0;0;0;0;0;50;0;0;0;0;0;0;0;55;60;0;0;80;80;40;50;60;90;0;0;0;0;70;40;50;60;50;60;70"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

    Private Sub FrmCustomerBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' These characters are swallowed before any box on the form receives them.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
        ' In barcode mode (SType "B") any key press pulls the focus back to the barcode box.
        If TxtBarcode.Focused = False And Trim(TxtSType.Text) = "B" Then TxtBarcode.Focus()
    End Sub

    Private Sub FrmCustomerBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub

    Private Sub FrmCustomerBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab, so entry moves from field to field.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then
            ' Escape first hides an open product list instead of closing.
            If LVItem.Visible = True Then
                ' The list and its record count are hidden and NotClose_ActiveFrm is set, and the
                ' user goes back to the name box with its text selected.
                LVItem.Visible = False : LblTotalRecords.Visible = False : NotClose_ActiveFrm = True
                TxtProdName.SelectAll()
                TxtProdName.Focus()
            Else
                If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    TxtRefNo.SelectAll()
                    TxtRefNo.Focus()
                End If
            End If
        End If
        ' F5 starts a new bill that also clears the grid and the party, and F6 jumps to the cash
        ' discount percentage.
        If e.KeyCode = Keys.F5 Then Call Reset_Form(True, True)
        If e.KeyCode = Keys.F6 Then TxtCashDiscPer.SelectAll() : TxtCashDiscPer.Focus()
    End Sub

    Private Sub LVItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVItem.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up on the first item hands the focus back to the name box.
            If LVItem.Items.Count > 0 AndAlso LVItem.Items(0).Selected = True Then TxtProdName.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            If LVItem.Items.Count > 0 Then
                ' With nothing selected, Enter takes the first item. Its first column is the
                ' product code that Get_ProductDetail loads.
                If LVItem.SelectedItems.Count = 0 Then LVItem.Items(0).Selected = True
                TxtProdCode.Text = LVItem.SelectedItems(0).SubItems(0).Text
                Get_ProductDetail(False, True)
                ' The list is emptied and hidden once the product is loaded, so it does not stay
                ' over the form.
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
        ' A line is added only after Check_IsValidate accepts the product details.
        If Check_IsValidate() = True Then Add_Product()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while validating and saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Save_Record()
        ' The button comes back whether or not the save went through.
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Cancel asks for the same confirmation that Escape does when no product list is open.
        If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
    End Sub

End Class
