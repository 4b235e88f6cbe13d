' Sets up and tears down the party billing form and routes its keyboard input. Load sizes the
' header panel and grid from the MDI dimensions, fills the bank, card, courier, bill-type and
' product-type combos, takes the bill date from the server and then sets Flag to 1. Disposed puts
' Flag back to 0 and clears AccessibleDescription, so the two handlers bracket the form's lifetime
' through that shared state. KeyPress, KeyDown and Click move focus between the product name,
' barcode, reference number and cash discount boxes.
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports BSLCreditDebitCardLib
Imports NewTexBoxControl
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmPartyBill_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Flag = 0
        Me.AccessibleDescription = ""
    End Sub

    Private Sub FrmPartyBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' AccessibleDescription holds "Name:Text" for the life of the form and is emptied again on
        ' Disposed.
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' [17==0x11 For Tag Use] Value Taking From [PartyName,LedgerId] Field From [M_LedgerId] Table Schema
        Me.Tag = "TRN" & ";" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld

        ' AccessibleName packs the table, filter, display field and trailing flags into one
        ' semicolon-separated string. Here sender is the form itself, so Trim(sender.Text) uses
        ' the form caption as the party-name pattern.
        Me.AccessibleName = "M_LedgerMaster;" & "GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Trim(sender.Text) & "%'" & ";PartyName;" & 0 & ";N"
        'REquired For Getting Tag And Table Name And Field Nmae For Searching  
        StyleManager.Style = StyleType 'COLOR CHANGE
        PnlHdr.Width = MDI_Width
        ' The height is the MDI height less 65; for example, 700 gives 635.
        Frm_TaxDtlHght = MDI_Height - 65
        LstVwWid = 442
        LstVwMinWid = 236
        LstVwHt = 87
        GridData.Width = MDI_Width - 10
        Me.DTPDate.Enabled = False
        Call Load_GridProperties()
        PnlBorder.Tag = " Alt+A - Add Barcode." & vbCrLf & " Alt+R - Reset." & vbCrLf & " Alt+F - Refresh Current Record." & vbCrLf & " Delete - Hide Product List."
        ' Because 1 = 1 holds, only the ElseIf branch runs, leaving the SMS box hidden but
        ' checked.
        If 1 = 0 Then
            Me.ChkBxSMS.Visible = True : Me.ChkBxSMS.Checked = True 'SMS Sent Permission 
        ElseIf 1 = 1 Then
            Me.ChkBxSMS.Visible = False : Me.ChkBxSMS.Checked = True 'SMS Sent Permission 
        Else
            Me.ChkBxSMS.Visible = False : Me.ChkBxSMS.Checked = False
        End If

        Call Obj_Cls.Combo_InvoiceType(Me.CmbInvoiceType, Me, "", False, True)
        ' The invoice type is filled but locked, together with its label.
        Me.CmbInvoiceType.Enabled = False
        Me.LblInvoiceType.Enabled = False
        Me.LblSGST.Text = "SGST/UTGST"
        Me.LblCGST.Text = "CGST"
        Me.LblIGST.Text = "IGST"
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
        Me.LblCGSTAmt.Text = "CGST Amt(+)"
        Me.LblIGSTAmt.Text = "IGST Amt(+)"
        '###########-;Start Loading Pay-Mode TextBoxes Value in Combo
        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbChqBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbDDBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_PayModeMaster", "Prefix IN('CC','DB')", CmbCard, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)
        Fill_FastConditionalCombo("M_CourierMaster", "", Me.CmbCourier, "CourierName", "CourierName", "CourierId", False, "ALL", "-- No Courier Found --", False, False, True, False)

        '###########-;End Loading Of PayMode Combo For Bank,CreditCardType,ChequeBank,Card BAnk Container Value
        Call Obj_Cls.Combo_BillType(Me.CmbBillType, Me, False, False)
        Call Obj_Cls.Combo_ItemType(Me.CmbProductType, Me, False)
        Me.PnlPayMode.Visible = False
        ChkBxVoucher.Enabled = False
        ChkBxWallet.Enabled = True
        Get_ServerDate() '--[9] Getting Server Date Function Calling---
        ' DTPDate was disabled above, so the bill date stays at the server date instead of the
        ' local clock.
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        Call ReSet_Paymode()

        Call Set_Contorl_Captions()

        Call Show_CommssnOnSale()
        ' Flag is raised only after every combo fill and reset call above has run.
        Flag = 1

        ' The form starts in product-name entry mode: type "E", name box on, barcode box off, and
        ' TxtSType "P" so that KeyPress does not pull focus to the barcode box.
        Me.CmbProductType.SelectedValue = "E"
        Me.TxtProdName.Enabled = True
        Me.TxtBarcode.Enabled = False
        Me.TxtSType.Text = "P"
        ChkBxGenGSTR.Visible = SoldByIsHO
        Me.LblPartyNm.AccessibleName = Get_AllowState_For_Billing(SoldBy)
        Me.Cursor = Cursors.Default
        Call Check_MinStock() 'FOR CHECK MIN STOCK LIMIT
        Call Load_LoanAvailProdInStockProducts()
    End Sub

    Private Sub FrmPartyBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' These six characters are marked handled so they are discarded rather than entered.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
        ' In barcode mode ("B"), any keypress returns focus to the barcode box.
        If TxtBarcode.Focused = False And Trim(TxtSType.Text) = "B" Then TxtBarcode.Focus()
    End Sub

    Private Sub FrmPartyBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub

    Private Sub FrmPartyBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next control by sending a Tab.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then
            ' The first Escape only hides the product list, sets NotClose_ActiveFrm and returns to
            ' the product name. A later Escape asks before closing, and answering "No" sends focus
            ' to the reference number.
            If LVItem.Visible = True Then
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
        ' F5 resets the form, and F6 jumps to the cash discount percent.
        If e.KeyCode = Keys.F5 Then Call Reset_Form(True, True)
        If e.KeyCode = Keys.F6 Then TxtCashDiscPer.SelectAll() : TxtCashDiscPer.Focus()

    End Sub

End Class
