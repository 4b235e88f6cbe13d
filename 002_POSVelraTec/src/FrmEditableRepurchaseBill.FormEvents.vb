Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar
Imports POS_VelraTec.BaseClass
Imports POS_VelraTec.CommFun
Imports System.Data.SqlClient
Imports NewTexBoxControl
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    '-------BELOW FUNCTIONS ARE VERY VERY IMPORTANT. DO NOT DELETE IT.------------- 
    Private Sub FrmEditableRepurchaseBill_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Load stores "Name:Text" here, so clearing it on dispose removes the form's caption
        ' entry.
        Me.AccessibleDescription = ""
    End Sub

    ''' <summary>
    ''' Load sets the layout from the MDI size, fills the lookups, sets the default pay, tax and
    ''' entry options, and leaves focus in the bill search box.
    ''' </summary>
    Private Sub FrmEditableRepurchaseBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        TxtPartyName.Enabled = True
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Tag holds "TRN;table;value field,display field" from the Sv_ settings that
        ' Reload_DataOnSearchingGrid also reads.
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        ' AccessibleName holds a semicolon-separated lookup: the ledger table, a filter on the
        ' supplier group and a party name containing the sender's (the form's) text, the display
        ' field, then 0 and N.
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Trim(sender.Text) & "%';PartyName;" & 0 & ";N"
        StyleManager.Style = StyleType
        ' The header spans the MDI width, and the tax detail height is the MDI height less 65.
        PnlHdr.Width = MDI_Width : Frm_TaxDtlHght = MDI_Height - 65
        LstVwWid = 531 : LstVwMinWid = 263 : LstVwHt = 87 : GridData.Width = MDI_Width - 10
        LblPrdDltLine.Width = MDI_Width
        LblAllowIdHeading.Visible = False
        Load_GridProperties()
        ' PnlBorder.Tag keeps the shortcut help text.
        Me.PnlBorder.Tag = " Alt+A - Add Barcode." & vbCrLf & " Alt+R - Reset." & vbCrLf & " Alt+F - Refresh Current Record." & vbCrLf & " Delete - Hide Product List."
        TxtPassword.Enabled = False
        Obj_Cls.Combo_FiscalYear(CmbYear, Me, False) : TxtDP.Enabled = True : TxtBillNo.Enabled = True
        ChkBxSMS.Visible = False : ChkBxSMS.Checked = False
        LblSGST.Text = "SGST/UTGST" : LblCGST.Text = "CGST" : LblIGST.Text = "IGST" : LblSGSTAmt.Text = "SGST Amt(+)" : LblCGSTAmt.Text = "CGST Amt(+)"
        LblIGSTAmt.Text = "IGST Amt(+)"
        Fill_InvoiceType(CmbInvoiceType)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbChqBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbDDBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_PayModeMaster", "Prefix IN('CC','DB')", CmbCard, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)
        Obj_Cls.Combo_BillType(CmbBillType, Me, False, True)
        Obj_Cls.Combo_ItemType(CmbProductType, Me, False)
        ' "N" matches the unchecked state that ChkBxGenGSTR_CheckedChanged writes, so the bill
        ' search reads N until the box is ticked.
        ChkBxGenGSTR.AccessibleName = "N" : CmbProductType.SelectedValue = "E"
        PnlPayMode.Visible = False : ChkBxCForm.Visible = False
        ' The date comes from the server, not the local clock.
        Get_ServerDate() : DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        ReSet_Paymode()
        Set_ProdSearchingType()
        TxtPartyGroupId.Text = GrpId_Distributor
        Set_Contorl_Captions()
        Show_CommssnOnSale()
        TxtEPPAmt.Enabled = False : TxtCBAmt.Enabled = False : ChkBxCashBack.Enabled = False
        ChkBxUseEPP.Visible = False : ChkBxUseCashBack.Visible = False
        ' Flag = 1 lets the CmbCard handlers update the card box; TxtSType "P" means entry by
        ' product name, so KeyPress does not pull focus to the barcode box.
        Flag = 1 : TxtProdName.Enabled = True : TxtBarcode.Enabled = False : TxtSType.Text = "P"
        ChkBxGenGSTR.Visible = SoldByIsHO
        ' CmbYear gets focus first, but focus ends in TxtSearchBillNo.
        CmbYear.Focus() : TxtSearchBillNo.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Binds one fixed row, value "R" shown as "REPURCHASE BILL", through the ValFld/DisFld
    ''' columns.
    ''' </summary>
    Public Sub Fill_InvoiceType(ByVal CmbNm As ComboBox)
        Dim DT As New DataTable
        DT.Columns.Add("ValFld", GetType(String))
        DT.Columns.Add("DisFld", GetType(String))
        DT.Rows.Add(New Object() {"R", "REPURCHASE BILL"})
        CmbNm.DataSource = DT : CmbNm.DisplayMember = "DisFld" : CmbNm.ValueMember = "ValFld"
    End Sub

    ''' <summary>
    ''' The characters ' = - ; % and \ are swallowed, so they cannot be typed into this form. When
    ''' search type is "B", any other key sends focus back to the barcode box.
    ''' </summary>
    Private Sub FrmEditableRepurchaseBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim Val As Boolean
        Val = (e.KeyChar = "'") Or (e.KeyChar = "=") Or (e.KeyChar = "-") Or (e.KeyChar = ";") Or (e.KeyChar = "%") Or (e.KeyChar = "\")
        If Val = True Then e.Handled = True
        Val = (Not TxtBarcode.Focused) And Trim(TxtSType.Text) = "B"
        If Val = True Then TxtBarcode.Focus()
    End Sub

    Private Sub FrmEditableRepurchaseBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        TxtProdName.SelectAll() : TxtProdName.Focus()
    End Sub

    ''' <summary>
    ''' Enter becomes Tab, F2 goes to bill search, F5 resets the form, and F6 goes to the cash
    ''' discount.
    ''' </summary>
    Private Sub FrmEditableRepurchaseBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Val As Boolean
        Val = (e.KeyCode = Keys.Enter)
        If Val = True Then SendKeys.Send("{Tab}")
        Val = (e.KeyCode = Keys.Escape)
        If Val = True Then
            ' Escape first hides an open product list; only when no list is shown does it offer to
            ' close the window.
            Val = LVItem.Visible
            If Val = True Then
                LVItem.Visible = False : LblTotalRecords.Visible = False : NotClose_ActiveFrm = True : TxtProdName.SelectAll() : TxtProdName.Focus()
            Else
                Val = (MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes)
                If Val = True Then
                    Me.Close()
                Else
                    ' Declining the close returns focus to the reference number.
                    TxtRefNo.SelectAll() : TxtRefNo.Focus()
                End If
            End If
        End If
        Val = (e.KeyCode = Keys.F2)
        If Val = True Then TxtSearchBillNo.SelectAll() : TxtSearchBillNo.Focus()
        Val = (e.KeyCode = Keys.F5)
        If Val = True Then Reset_Form(True, False, True)
        Val = (e.KeyCode = Keys.F6)
        If Val = True Then TxtCashDiscPer.SelectAll() : TxtCashDiscPer.Focus()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If (MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes) Then Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the MDI grid from Mstr_DS, using the table and display field named in Sv_TblNm and
    ''' Sv_DisFld, then reapplies the grid's properties.
    ''' </summary>
    Private Sub Reload_DataOnSearchingGrid()
        Dim Qry As String = ""
        Qry = Sv_ValFld & "='"
        FrmMDINew.GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, Sv_TblNm, Qry, Sv_DisFld, False, "")
        FrmMDINew.Load_GridProperty()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled during validation and save, so a second click cannot start
        ' another save.
        BtnSave.Enabled = False : Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Save_Record()
        ' The button is enabled again after either result, whether validation fails or the record
        ' is saved.
        BtnSave.Enabled = True : Cursor = Cursors.Default
    End Sub

End Class
