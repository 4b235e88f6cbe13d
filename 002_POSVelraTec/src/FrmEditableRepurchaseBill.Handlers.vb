Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Product Entry"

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
    ''' Down moves from the name box into the product list.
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

    Private Sub TxtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.LostFocus
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False
    End Sub

    Private Sub CmbBatchNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBatchNo.LostFocus
        ' Empty batch text, or text containing "NONE", does not load product detail.
        If CmbBatchNo.Text <> "" And Not UCase(CmbBatchNo.Text).Contains("NONE") Then
            Get_ProductDetail(False, False)
        End If
    End Sub

    Private Sub CmbProductType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbProductType.LostFocus
        Reset_Form(True, True)
    End Sub

    Private Sub CmbBillType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBillType.LostFocus
        ' The form is reset before the payment options are set, so every bill type change starts
        ' from the reset state.
        Reset_Form(True, True, True)
        Dim Type As Boolean = True
        ' Bill types "K" and "P" turn off the EPP and cash options.
        If Trim(UCase(CmbBillType.SelectedValue)) = "K" Or Trim(UCase(CmbBillType.SelectedValue)) = "P" Then Type = False
        ChkBxUseEPP.Enabled = Type
        ChkBxUseCash.Enabled = Type
        If Type = False Then ChkBxUseEPP.Checked = False
        ' Type "P" fixes the product type to "E".
        If Trim(UCase(CmbBillType.SelectedValue)) = "P" Then
            CmbProductType.Enabled = False
            CmbProductType.SelectedValue = "E"
        Else
            CmbProductType.Enabled = True
        End If
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Add_Product()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

    Private Sub BtnHoldBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHoldBill.Click

    End Sub

#End Region

#Region "Distributor"

    ''' <summary>
    ''' A wrong distributor password clears the name, as Get_MemberDetail does on the bill form.
    ''' </summary>
    Private Sub TxtPassword_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPassword.LostFocus
        If Trim(TxtPassword.Text) <> "" And Trim(TxtPassword.Text) <> Trim(Dist_Passwd) Then
            TxtPartyName.Text = ""
            TxtPassword.Text = ""
        End If
    End Sub

    Private Sub ChkBxUseCash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxUseCash.CheckedChanged, ChkBxUseCash.EnabledChanged
        ' Disabling keeps the tick; only the colour follows it.
        If ChkBxUseCash.Checked Then ChkBxUseCash.ForeColor = Color.RoyalBlue Else ChkBxUseCash.ForeColor = Color.Firebrick
    End Sub

#End Region

#Region "Use E.P.P. / Cash Back"

    ' Each USE box opens its pay mode (disabled by default) and closes it again, clearing it.
    Private Sub ChkBxUseEPP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxUseEPP.CheckedChanged
        If ChkBxUseEPP.Checked Then ChkBxUseEPP.ForeColor = Color.RoyalBlue Else ChkBxUseEPP.ForeColor = Color.Firebrick
        ChkBxEPP.Enabled = ChkBxUseEPP.Checked
        If ChkBxUseEPP.Checked = False Then ChkBxEPP.Checked = False
    End Sub

    Private Sub ChkBxUseCashBack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxUseCashBack.CheckedChanged
        If ChkBxUseCashBack.Checked Then ChkBxUseCashBack.ForeColor = Color.RoyalBlue Else ChkBxUseCashBack.ForeColor = Color.Firebrick
        ChkBxCashBack.Enabled = ChkBxUseCashBack.Checked
        If ChkBxUseCashBack.Checked = False Then ChkBxCashBack.Checked = False
    End Sub

    Private Sub ChkBxUseCashBack_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxUseCashBack.VisibleChanged
        If ChkBxUseCashBack.Visible = False Then ChkBxUseCashBack.Checked = False
    End Sub

    Private Sub PnlProdVoucher_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlProdVoucher.VisibleChanged
        If PnlProdVoucher.Visible Then
            TxtNoOfCoupons.SelectAll()
            TxtNoOfCoupons.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Coupon amount = number of coupons x the package's voucher value.
    ''' </summary>
    Private Sub TxtNoOfCoupons_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.TextChanged
        TxtCouponAmt.Text = Val(TxtNoOfCoupons.Text) * Val(lblVValue.Text)
    End Sub

    ''' <summary>
    ''' On leaving, an amount above the maximum discount is refused and the coupons go back to 0.
    ''' </summary>
    Private Sub TxtNoOfCoupons_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.Leave
        If Val(TxtCouponAmt.Text) > Val(LblMaxDiscount.Text) Then
            MsgBox("Coupon Discount can not exceed " & Val(LblMaxDiscount.Text) & " Rs.", MsgBoxStyle.Exclamation, "Max. Discount!!!")
            TxtNoOfCoupons.Text = 0
            TxtNoOfCoupons.SelectAll()
            TxtNoOfCoupons.Focus()
        End If
    End Sub

#End Region

#Region "Pay Mode"

    Private Sub LnkLblHide_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblHide.LinkClicked
        PnlPayMode.Visible = False
        Show_PayModeUsed()
    End Sub

    Private Sub LnkLblPayMode_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblPayMode.LinkClicked
        PnlPayMode.Visible = Not PnlPayMode.Visible
        Show_PayModeUsed()
    End Sub

    ''' <summary>
    ''' The link shows "USED" when any ticked mode has a positive amount. Focus then goes to the
    ''' bank amount, or otherwise to the delivery place.
    ''' </summary>
    Private Sub Show_PayModeUsed()
        If Val(LblTotalPay.Text) > 0 Then
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED"
            TxtBankAmt.SelectAll()
            TxtBankAmt.Focus()
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
            TxtDelvPlace.SelectAll()
            TxtDelvPlace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every pay-mode box counts toward the total and cash takes the rest, as in
    ''' Set_PayModeEnaDisability. Overpaying zeroes the box just edited.
    ''' </summary>
    Private Sub TxtBankAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBankAmt.TextChanged, TxtChqAmt.TextChanged, TxtDDAmt.TextChanged, TxtCrDrAmt.TextChanged, TxtVoucherAmt.TextChanged, TxtWalletAmt.TextChanged, TxtCreditAmt.TextChanged, TxtCouponAmt.TextChanged, TxtEPPAmt.TextChanged, TxtCBAmt.TextChanged
        Dim AddTotPayMode As Double = 0
        AddTotPayMode = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCouponAmt.Text) + Val(TxtEPPAmt.Text) + Val(TxtCBAmt.Text)
        TxtCashAmt.Text = Math.Round(Val(TxtTotalAmount.Text) - Val(AddTotPayMode), 2)
        LblTotalPay.Text = Val(AddTotPayMode)

        Dim UsedPrefix As String = ""
        Dim Chks() As CheckBox = {ChkBxBank, ChkBxChq, ChkBxDD, ChkBxDrCrCard, ChkBxVoucher, ChkBxWallet, ChkBxCredit, ChkBxCouponDisc, ChkBxEPP, ChkBxCashBack}
        Dim Amts() As Control = {TxtBankAmt, TxtChqAmt, TxtDDAmt, TxtCrDrAmt, TxtVoucherAmt, TxtWalletAmt, TxtCreditAmt, TxtCouponAmt, TxtEPPAmt, TxtCBAmt}
        For k As Integer = 0 To UBound(Chks)
            If Chks(k).Checked And Val(Amts(k).Text) > 0 Then UsedPrefix = UsedPrefix & Chks(k).AccessibleName & ","
        Next
        If ChkBxWallet.Checked And Val(TxtWalletAmt.Text) > 0 Then
            ' The wallet amount is capped at the available balance.
            If Val(TxtWalletAmt.Text) > Val(TxtWAvailBal.Text) Then TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
            If Val(TxtWalletAmt.Text) <= Val(TxtWAvailBal.Text) Then TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
        End If
        If UsedPrefix <> "" Then
            ' The trailing comma is dropped.
            LnkLblPayMode.Text = LnkLblPayMode.Tag & "..USED..(" & Strings.Left(UsedPrefix, Len(UsedPrefix) - 1) & ")"
        Else
            LnkLblPayMode.Text = LnkLblPayMode.Tag
        End If

        If Val(TxtCashAmt.Text) < 0 And Val(TxtTotalAmount.Text) > 0 Then
            MsgBox("Warning :-" & vbCrLf & "Total Amount: " & Val(TxtTotalAmount.Text) & "." & vbCrLf & "Total Payment: " & Val(AddTotPayMode) & ".", MsgBoxStyle.Critical, "Payment Exceed!!!")
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Coupon, E.P.P. and cash back amounts come off the bill's B.V., which Display_InvoiceAmount
    ''' works out.
    ''' </summary>
    Private Sub TxtCouponAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCouponAmt.TextChanged, TxtEPPAmt.TextChanged, TxtCBAmt.TextChanged
        Display_InvoiceAmount()
    End Sub

    Private Sub TxtWalletAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtWalletAmt.LostFocus
        ' A blank, zero or negative wallet amount turns off wallet payment.
        If Val(TxtWalletAmt.Text) <= 0 Then ChkBxWallet.Checked = False
    End Sub

    Private Sub TxtRecvAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRecvAmt.TextChanged
        If Val(TxtRecvAmt.Text) > Val(TxtNetPayable.Text) Then
            LblRetToCust.Text = Math.Round(Val(TxtRecvAmt.Text) - Val(TxtNetPayable.Text), 2)
        Else : LblRetToCust.Text = 0
        End If
    End Sub

    Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub CmbCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        If Flag = 1 Then
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            ElseIf Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                ChkBxDrCrCard.Tag = "Dr. Card"
            End If
            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" + Trim(UCase(CmbCard.SelectedValue)) + ")"
        End If
    End Sub

    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        If Flag = 1 Then ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub

#End Region

#Region "Labels"

    Private Sub LblSGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblSGST.MouseHover, LblSGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "State Goods And Service Tax/Union Territory Goods And Service Tax")
    End Sub

    Private Sub LblCGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCGST.MouseHover, LblCGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Central Goods And Service Tax")
    End Sub

    Private Sub LblIGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblIGST.MouseHover, LblIGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Integrated Goods And Service Tax")
    End Sub

    Private Sub LblTotalTaxAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblTotalTaxAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Total of Amount & Tax Amount")
    End Sub

    Private Sub LblCommssnRecvdAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCommssnRecvdAmt.MouseHover
        ' The tooltip is cleared first, so a zero or blank amount shows no stale text.
        ToolTip1.SetToolTip(LblCommssnRecvdAmt, "")
        If Val(TxtAmount.Text) > 0 Then
            ToolTip1.SetToolTip(LblCommssnRecvdAmt, Val(Commssn_RecvdOnSalePer) & "% Commission Received on Amount: " & Val(TxtAmount.Text) & "/-")
        End If
    End Sub

    Private Sub LblSearchBill_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblSearchBill.MouseHover, CmbYear.MouseHover
        ToolTip1.SetToolTip(sender, SearchBillNo_Help)
    End Sub

    Private Sub LblSearchBill_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblSearchBill.MouseLeave, CmbYear.MouseLeave
        ToolTip1.SetToolTip(sender, "")
    End Sub

    Private Sub ChkBxSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxSMS.CheckedChanged
        If ChkBxSMS.Checked = True Then ChkBxSMS.ForeColor = Color.RoyalBlue Else ChkBxSMS.ForeColor = Color.Firebrick
    End Sub

    ''' <summary>
    ''' AccessibleName holds the Y/N flag that the bill search (Get_BillDetail_For_Edit) reads.
    ''' </summary>
    Private Sub ChkBxGenGSTR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxGenGSTR.CheckedChanged
        If sender.Checked = True Then
            sender.ForeColor = Color.RoyalBlue
            sender.AccessibleName = "Y"
        Else
            sender.ForeColor = Color.Firebrick
            sender.AccessibleName = "N"
        End If
        TxtSearchBillNo.Focus()
    End Sub

#End Region

#Region "Print Bill"

    ''' <summary>
    ''' Prints the last edited bill of this machine (Save_Record shows PnlPrint when asked to print).
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim LBillNo As String
        BtnPrint.Enabled = False
        BtnPrint.Cursor = Cursors.WaitCursor
        LBillNo = Get_LastBillNo(MAC_Address, "", True)
        If Trim(LBillNo) = "" Then
            MsgBox("Bill Not Found.", MsgBoxStyle.Critical, "Sorry!!!")
            PnlPrint.Visible = False
        ElseIf RbA4Bill.Checked Or RbPOSBill.Checked Then
            Try
                ' The fifth argument picks the layout: False for A4, True for receipt paper.
                Call Print_Bill(Trim(LBillNo), False, False, Val(FSessId), RbPOSBill.Checked, True)
                PnlPrint.Visible = False
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")
            End Try
        End If
        BtnPrint.Enabled = True
        BtnPrint.Cursor = Cursors.Default
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        PnlPrint.Visible = False
    End Sub

    Private Sub RbA4Bill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbPOSBill.CheckedChanged, RbA4Bill.CheckedChanged
        ' Only the checked option is bold.
        RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RbPOSBill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        If RbA4Bill.Checked Then RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        If RbPOSBill.Checked Then RbPOSBill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

#End Region

End Class
