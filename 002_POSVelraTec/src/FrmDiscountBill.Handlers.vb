Imports DevComponents.DotNetBar

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Clears the "name:caption" text that Load stores here.
    ''' </summary>
    Private Sub FrmDiscountBill_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.AccessibleDescription = ""
    End Sub

    ''' <summary>
    ''' Runs the setup in a set order: layout sizes, grid columns, combos, server date, payment
    ''' reset, party group, captions and commission labels, then Flag and the entry mode. The wait
    ''' cursor is put back before the loan stock products are loaded, so that last step runs with
    ''' the default cursor.
    ''' </summary>
    Private Sub FrmDiscountBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Tag format is "TRN;table;valuefield,displayfield".
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        ' The parts are separated by semicolons: a table, a filter on the supplier GroupId and
        ' PartyName, a display field, 0 and N. The name filter takes the text of the sender, which
        ' in this Load handler is the form, so the form's caption goes into the Like pattern.
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Trim(sender.Text) & "%';PartyName;" & 0 & ";N"
        StyleManager.Style = StyleType

        ' The header, grid and separator line all follow MDI_Width, with the grid 10 narrower. The
        ' tax detail height is the MDI height less 65.
        PnlHdr.Width = MDI_Width
        Frm_TaxDtlHght = MDI_Height - 65
        LstVwWid = 531
        LstVwMinWid = 263
        LstVwHt = 87
        GridData.Width = MDI_Width - 10
        LblPrdDltLine.Width = MDI_Width

        Load_GridProperties()

        ' PnlBorder.Tag carries the shortcut help text, one shortcut per line.
        PnlBorder.Tag = " Alt+A - Add Barcode." & vbCrLf & _
                        " Alt+R - Reset." & vbCrLf & _
                        " Alt+F - Refresh Current Record." & vbCrLf & _
                        " Delete - Hide Product List."

        Obj_Cls.Combo_InvoiceType(CmbInvoiceType, Me, "", False, True)
        ' The three bank combos are filled from the same bank table with the same options. The
        ' card combo lists only pay modes whose prefix is CC or DB.
        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbChqBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbDDBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_PayModeMaster", "Prefix IN('CC','DB')", CmbCard, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)

        PnlPayMode.Visible = False
        ChkBxCForm.Visible = False

        ' Get_ServerDate must run before the next line, because that line shows ServerDate in the
        ' date picker.
        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        ReSet_Paymode()
        TxtPartyGroupId.Text = GrpId_Distributor
        Set_Contorl_Captions()
        Show_CommssnOnSale()

        ' Get_VoucherBalance leaves the voucher fields at zero and returns False while Flag is
        ' below 1, so voucher lookups take effect only after this point.
        Flag = 1

        ' Entry starts in product-name mode. The barcode box is off and SType is P, so KeyPress
        ' does not pull focus to the barcode box.
        TxtProdName.Enabled = True
        TxtBarcode.Enabled = False
        TxtSType.Text = "P"

        Me.Cursor = Cursors.Default
        Load_LoanAvailProdInStockProducts() 'Define in Module.. 
    End Sub

    ''' <summary>
    ''' Sets up the 35 bill columns of GridData that Add_Product fills (header row plus one blank
    ''' line). The numbers match the ClmNo_ constants; a width of 0 keeps a column out of view.
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;MRP;DP;Rate;Batch No;Barcode;B.V.;C.V.;P.V.;R.P.;FPoint;Qty;Total B.V.;Total C.V.;Total P.V.;Total R.P.;Total FPoint;" & _
                                 "VDisc.;Total VDisc.;Disc(%);Disc Amt;Commssn(%);Commssn Amt;Net Amount;Taxable Amt;Tax Type;Tax(%);Tax Amt;Total Amount;DP1;Offer UID;Offer Row;IsKit;Prod Type"
        Dim Wdth_Name As String = "70;180;60;60;60;0;90;50;0;50;0;0;50;60;0;60;0;0;0;0;55;60;0;0;80;80;40;50;60;90;0;0;0;0;0"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

    Private Sub FrmDiscountBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\") Then e.Handled = True
        ' In barcode mode ("B"), any keypress pulls focus back to the barcode box.
        If TxtBarcode.Focused = False And Trim(TxtSType.Text) = "B" Then TxtBarcode.Focus()
    End Sub

    Private Sub FrmDiscountBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub

    Private Sub FrmDiscountBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is sent on as Tab, so it moves focus to the next control just as Tab would.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then
            ' The first Escape only hides the product list. Escape with the list hidden asks
            ' before closing.
            If LVItem.Visible = True Then
                LVItem.Visible = False
                NotClose_ActiveFrm = True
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
        ' F5 resets the form, and F6 jumps straight to the cash discount percentage.
        If e.KeyCode = Keys.F5 Then Reset_Form(True, False)
        If e.KeyCode = Keys.F6 Then
            TxtCashDiscPer.SelectAll()
            TxtCashDiscPer.Focus()
        End If
    End Sub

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
        ' Add_Product runs only when Check_IsValidate returns True. Otherwise nothing is added.
        If Check_IsValidate() = True Then Add_Product()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while validating and saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Check_IsValidateForSave recomputes the invoice totals before running its checks, so
        ' Save_Record works from totals that match the grid.
        If Check_IsValidateForSave() = True Then Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Cancel asks for the same confirmation as Escape does when the product list is hidden.
        ' Answering No leaves the form open.
        If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
    End Sub

End Class
