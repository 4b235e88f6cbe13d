' Sets up and drives the repurchase bill form through its load, keyboard, click, save and reset
' events. Load sizes the layout from the MDI dimensions, fills the invoice, bank, card, bill type
' and product type combos, and takes the date from the server. It also sets defaults such as
' product type "E" and search type "P". The key handlers turn Enter into Tab, Escape into hiding
' the product list or asking to close, F5 into a reset and F6 into a jump to cash discount.
' Reset_Form puts back the same defaults Load sets, so the two must be kept in step.
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Math
Imports System.Object

Imports NewTexBoxControl

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmRepurchaseBill_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Clears the "Name:Text" value that Load stored here, so nothing reading it keeps seeing a
        ' disposed form.
        Me.AccessibleDescription = ""
    End Sub

    Private Sub FrmRepurchaseBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.AccessibleDescription = Me.Name & ":" & Me.Text

        ' Tag holds "TRN;table;valueField,displayField", built from the shared Sv_ settings; the
        ' parts are separated by semicolons and the two field names by a comma.
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        ' Builds a semicolon-separated lookup spec: ledger table, filter on the supplier group and
        ' a partial party-name match, display field, then 0 and "N". The name part uses the Text
        ' of the sender, which here is the form itself.
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Trim(sender.Text) & "%';PartyName;" & 0 & ";N"

        StyleManager1.Style = StyleType

        PnlHdr.Width = MDI_Width
        ' These widths and heights come from the MDI size or are fixed pixel values, for example a
        ' tax detail height of MDI_Height minus 65.
        Frm_TaxDtlHght = MDI_Height - 65
        LstVwWid = 531
        LstVwMinWid = 263
        LstVwHt = 87

        GridData.Width = MDI_Width - 10
        LblPrdDltLine.Width = MDI_Width

        LblAllowIdHeading.Visible = False

        Load_GridProperties()

        PnlBorder.Tag = " Alt+A - Add Barcode." & vbCrLf & _
                        " Alt+R - Reset." & vbCrLf & _
                        " Alt+F - Refresh Current Record." & vbCrLf & _
                        " Delete - Hide Product List."

        TxtPassword.Enabled = False

        'SMS Option
        Dim _IsOnSMSOPtion As Boolean = False
        ' The first flag is False and the second True, so the checkbox ends up hidden but checked;
        ' the third branch is never reached.
        If _IsOnSMSOPtion = True Then
            ChkBxSMS.Visible = True
            ChkBxSMS.Checked = True
        Else
            Dim _IsOffSMSOPtion As Boolean = True
            If _IsOffSMSOPtion = True Then
                ChkBxSMS.Visible = False
                ChkBxSMS.Checked = True
            Else
                Dim IsNoSMS As Boolean = False
                If IsNoSMS = True Then
                    ChkBxSMS.Visible = False
                    ChkBxSMS.Checked = False
                End If
            End If
        End If

        LblSGST.Text = "SGST/UTGST"
        LblCGST.Text = "CGST"
        LblIGST.Text = "IGST"

        LblSGSTAmt.Text = "SGST Amt(+)"
        LblCGSTAmt.Text = "CGST Amt(+)"
        LblIGSTAmt.Text = "IGST Amt(+)"

        Fill_InvoiceType(CmbInvoiceType)

        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbChqBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_BankMaster", "", CmbDDBank, "", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)

        Fill_FastConditionalCombo("M_PayModeMaster", "Prefix IN('CC','DB')", CmbCard, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)

        Obj_Cls.Combo_BillType(CmbBillType, Me, False, True) 'PB = Party Bill. RP = Retail Bill. R = Repurchase Bill.. 
        Obj_Cls.Combo_ItemType(CmbProductType, Me, False) 'First Fill.. 

        ' Must run after Combo_ItemType fills the list, or value "E" would have no matching item.
        CmbProductType.SelectedValue = "E"  'By Repurchase Bill.. 

        PnlPayMode.Visible = False
        ChkBxCForm.Visible = False

        Get_ServerDate()
        ' The date comes from the server, not the local clock, and Reset_Form repeats this.
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        ReSet_Paymode()
        Set_ProdSearchingType()

        TxtPartyGroupId.Text = GrpId_Distributor

        Set_Contorl_Captions()
        Show_CommssnOnSale()


        TxtEPPAmt.Enabled = False
        TxtCBAmt.Enabled = False 'By Default 
        ChkBxCashBack.Enabled = False 'By Default.. 


        ChkBxUseEPP.Visible = False
        ChkBxUseCashBack.Visible = False

        Flag = 1

        TxtProdName.Enabled = True

        TxtBarcode.Enabled = False

        TxtSType.Text = "P"


        ' Only shown when the seller is flagged as head office.
        ChkBxGenGSTR.Visible = SoldByIsHO

        Me.Cursor = Cursors.Default

        Check_MinStock()

        Load_LoanAvailProdInStockProducts() 'Define in Module.. 

    End Sub
    ''' <summary>
    ''' Binds a one-row table, so the combo always offers only "REPURCHASE BILL" with the value "R".
    ''' </summary>
    Public Sub Fill_InvoiceType(ByVal CmbNm As System.Windows.Forms.ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("ValFld", GetType(String))
        dt.Columns.Add("DisFld", GetType(String))

        dt.Rows.Add("R", "REPURCHASE BILL")

        CmbNm.DataSource = dt
        CmbNm.DisplayMember = "DisFld"
        CmbNm.ValueMember = "ValFld"
    End Sub
    Private Sub FrmRepurchaseBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Drops quote, equals, minus, semicolon, percent and backslash keystrokes; quote,
        ' semicolon and percent are the delimiters used in the filter strings built in Load.
        If (e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\") Then e.Handled = True
        ' In barcode mode (TxtSType "B"), any keystroke pulls focus back to the barcode box; mode
        ' "P", set by Load and Reset_Form, leaves focus alone.
        If TxtBarcode.Focused = False And Trim(TxtSType.Text) = "B" Then TxtBarcode.Focus()
    End Sub
    Private Sub FrmRepurchaseBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub
    Private Sub FrmRepurchaseBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next control by sending a Tab.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")

        If e.KeyCode = Keys.Escape Then
            ' Escape works in two stages: the first press hides the open product list and sets
            ' NotClose_ActiveFrm; only a press with no list shown asks whether to close.
            If LVItem.Visible = True Then
                LVItem.Visible = False
                LblTotalRecords.Visible = False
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


        If e.KeyCode = Keys.F5 Then
            Reset_Form(True, False)
        End If

        If e.KeyCode = Keys.F6 Then
            TxtCashDiscPer.SelectAll()
            TxtCashDiscPer.Focus()
        End If

    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then Me.Close()
    End Sub
    Private Sub Reload_DataOnSearchingGrid()
        Dim Str As String = ""

        Str = Sv_ValFld & "='"

        ' Reloads the MDI search grid from Sv_TblNm, passing the prefix built above as the
        ' condition, then reapplies the grid's layout.
        FrmMDINew.GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, Sv_TblNm, Str, Sv_DisFld, False, "")
        FrmMDINew.Load_GridProperty()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabling the button blocks a second click while saving; it is enabled again whether or
        ' not validation passed.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        If Check_IsValidateForSave() = True Then Save_Record()

        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clear_WidOut_IDDtl True keeps the reference, party, state, group, form, mobile, search type
    ''' and password boxes and clears every other TextBox placed directly on PnlBorder. With False,
    ''' all of them are cleared, along with the pin-point, EPP, password and cash-back state.
    ''' </summary>
    Public Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False, Optional ByVal Clear_WidOut_IDDtl As Boolean = False, Optional ByVal Call_ResetPayMode As Boolean = True)
        Dim Con As Control

        BtnSave.Text = "&Save "

        For Each Con In PnlBorder.Controls
            If TypeOf Con Is TextBox Then
                If Clear_WidOut_IDDtl = True Then
                    If Con.Name = "TxtRefNo" Or Con.Name = "TxtPartyCode" Or Con.Name = "TxtPartyName" Or Con.Name = "TxtPartyStateCode" Or Con.Name = "TxtPartyGroupId" Or Con.Name = "TxtFormNo" Or Con.Name = "TxtMobileNo" Or Con.Name = "TxtSType" Or Con.Name = "TxtPassword" Then
                    Else
                        Con.Text = ""
                        Con.AccessibleDescription = ""
                    End If
                Else
                    Con.Text = ""
                    Con.AccessibleDescription = ""
                End If
            End If
        Next

        IsCall_CheckCardPrcss_ = False

        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblRetToCust.Text = 0
        ' The label's Tag holds its default text, which is restored here; BtnAdd's caption is
        ' restored the same way below.
        LblAvailQty.Text = LblAvailQty.Tag

        LVItem.Visible = False
        LblTotalRecords.Visible = False

        PnlPayMode.Visible = False

        TxtRefNo.Focus()
        TxtRefNo.SelectAll()

        TxtCashAmt.Text = 0


        If Call_ResetPayMode = True Then ReSet_Paymode()

        If Clear_WidOut_IDDtl = False Then
            IsDist_IsPinPoint = "N"
            GroupId_PinPoint = 0

            ChkBxEPP.Checked = False
            Dist_Passwd = ""
            TxtPassword.Enabled = False

            'CashBack Process.. 
            ChkBxUseCashBack.Checked = False

        End If

        'Is Flag To Store the Msg in tblTrnMain columns....
        IsVocherProd_ = "N"
        ' Returns to product-name search so the KeyPress handler stops forcing focus to the
        ' barcode box.
        TxtSType.Text = "P"

        Obj_Cls.Combo_None(CmbBatchNo, Me)

        BtnAdd.Text = BtnAdd.Tag
        BtnAdd.AccessibleDescription = ""

        TotalBV_ = 0

        Get_PartyWalletBalance(Trim(SoldBy), "A")

        ' Grid rows are cleared only on request, for example on F5, which passes True.
        If Clear_GridData = True Then Clear_GridRows(GridData, 3, False)

    End Sub
End Class
