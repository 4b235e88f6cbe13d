' Party master form: on load it fills the lookup combos (groups, states, cities, parent parties,
' GSTIN parties, banks) and then resets the form. The form-level key handlers block characters
' used in the SQL text built here, map Enter to Tab, and map Escape, F5 and F6–F8 to closing,
' resetting and opening the state, city and bank masters. Get_MaxCode builds a new party code from
' the parent party, the group prefix and a counter, stepping the counter until the code is not
' already in the table.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmPartyMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblUserPartyCode.Visible = False : TxtUserPartyCode.Visible = False
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Semicolon-separated descriptor: a LOADCMB marker, the table name, the value and display
        ' fields joined by a comma, and a trailing Y.
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = ModuleFun.StyleType
        Fill_FastConditionalCombo("M_GroupMaster", Grp_NotSupplrTranport, CmbGroup, "GLevel", "GroupName", "GroupId", False, "ALL", "-- No Group Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_StateDivMaster", "", CmbState, "StateName", "StateName", "StateCode", False, "ALL", "-- No State Found --", False, False, True, False)
        ' City list is filtered by the state combo's current value, so it must follow the state
        ' fill; Val turns a non-numeric or missing value into 0.
        Fill_FastConditionalCombo("M_CityStateMaster", "StateCode='" & Val(CmbState.SelectedValue) & "'", CmbCity, "CityName", "CityName", "CityCode", False, "ALL", "-- No City Found --", False, False, True, False)
        Fill_ParentPartyCombo()
        Fill_FastConditionalCombo("M_LedgerMaster", Grp_NotSupplrTranport, CmbGSTINParty, "PartyName", "PartyName", "PartyCode", False, "ALL", "-- No Party Found --", False, False, True, False)
        Obj_Cls.Combo_GSTRegType(CmbGSTRegType, Me, False)
        TxtGSTIN.Enabled = False : TxtGSTIN.MaxLength = 15
        Flag = 1 : Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Obj_Cls.Combo_YesNo(CmbOnWbSite, Me, False)
        ' Help text for the F6, F7 and F8 shortcuts handled in FrmPartyMaster_KeyDown.
        PnlBorder.Tag = " F6 - Create New State." & vbNewLine & " F7 - Create New City." & vbNewLine & " F8 - Create New Bank."
        LblIDNo.Enabled = True : TxtIdNo.Enabled = True
        LblOwnIDNo.Enabled = True : TxtOwnIdNo.Enabled = True
        ''Bank
        Sql = "SELECT BankCode,BankName From " & Trim("M_BankMaster") & " Where ActiveStatus='Y'"
        Fill_ConditionalCombo(Sql, "BankName", "BankCode", "LoadBnks", CmbBank, False, "BankName", "ALL", "-- No Bank Found --", "", "", "")
        ' Runs last so the reset sees every combo already filled.
        Reset_Form()
    End Sub

    Private Sub FrmPartyMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows quote, equals, hyphen, semicolon, percent and backslash, which would change the
        ' meaning of SQL strings this form builds by concatenation.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmPartyMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, PnlBorder.Click
        ' Clicking the form or border panel returns focus to the state combo with its text
        ' selected.
        CmbState.SelectAll() : CmbState.Focus()
    End Sub

    Private Sub FrmPartyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F5 Then Reset_Form()
        If e.KeyCode = Keys.F6 Then
            ' The wait panel and the label highlight stay on while the master form opens, and are
            ' cleared just after Open_Form.
            FrmMDINew.PnlPleaseWt.Visible = True : LblAddNew.BorderStyle = BorderStyle.Fixed3D : Me.Cursor = Cursors.WaitCursor
            Open_Form(FrmStateMaster) : FrmMDINew.PnlPleaseWt.Visible = False : LblAddNew.BorderStyle = BorderStyle.None : Me.Cursor = Cursors.Default
        End If
        If e.KeyCode = Keys.F7 Then
            FrmMDINew.PnlPleaseWt.Visible = True : LblAddNew1.BorderStyle = BorderStyle.Fixed3D : Me.Cursor = Cursors.WaitCursor
            Open_Form(FrmCityMaster) : FrmMDINew.PnlPleaseWt.Visible = False : LblAddNew1.BorderStyle = BorderStyle.None : Me.Cursor = Cursors.Default
        End If
        If e.KeyCode = Keys.F8 Then
            FrmMDINew.PnlPleaseWt.Visible = True : LblAddNew2.BorderStyle = BorderStyle.Fixed3D : Me.Cursor = Cursors.WaitCursor
            Open_Form(FrmBankMaster) : FrmMDINew.PnlPleaseWt.Visible = False : LblAddNew2.BorderStyle = BorderStyle.None : Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Function Get_MaxCode() As String
        ' Only runs when not in Modify mode; otherwise nothing is generated and the function
        ' returns Nothing.
        If BtnSave.Text <> "&Modify" Then
            Dim Sv_GrpPrefix, Sv_MaxCode, Sv_ParentCode As String
            Sv_GrpPrefix = Get_FastSingleData("M_GroupMaster", "GroupId='" & Val(CmbGroup.SelectedValue) & "'", "", "Prefix", "NW")
            Sv_ParentCode = Trim(CmbParentParty.SelectedValue) : Sv_MaxCode = GenerateMaxCode(Sv_TblNm, Sv_ValFld2, 1, "GroupId", Val(CmbGroup.SelectedValue), False, "", "", "", "", "", "", "", "")
            Do
                TxtPCode.Text = Sv_MaxCode
                ' Pads single digits, so a counter of 7 becomes "07" while TxtPCode keeps the
                ' unpadded 7.
                If Val(Sv_MaxCode) < 10 Then Sv_MaxCode = "0" & Val(Sv_MaxCode)
                ' A parent value of "-1" means no parent party, so no parent prefix is added.
                If Sv_ParentCode = "-1" Then Sv_ParentCode = "" Else Sv_ParentCode = Sv_ParentCode
                ' With no parent, prefix "ab" and counter 7 this gives "AB07"; if that code
                ' exists, the counter becomes 8 and "AB08" is tried next.
                TxtCode.Text = Trim(Sv_ParentCode) & Trim(UCase(Sv_GrpPrefix)) & Trim(Sv_MaxCode)
                If Check_DuplicateRecord(Sv_TblNm, Sv_ValFld, Trim(TxtCode.Text), "") = False Then Exit Do
                ' "07" + 1 is numeric addition in VB and gives 8, which pads back to "08" on the
                ' next pass.
                Sv_MaxCode = Sv_MaxCode + 1
            Loop
            Return TxtCode.Text
        Else

        End If
    End Function
End Class
