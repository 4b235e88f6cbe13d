''' <summary>
''' Lets a user deduct an amount from a party's wallet by inserting one ledger row into TrnVoucher.
''' On load the form builds its Tag and AccessibleName lookup descriptors, fills the group and
''' wallet-type combos, clears the fields and defaults the party to the current seller. Typing a
''' party name rebuilds the AccessibleName search condition and asks FrmMDINew to act on it; Down
''' arrow then moves focus into FrmMDINew's grid. Leaving the party or wallet-type control loads the
''' available balance, and leaving the amount caps it against that balance. Saving validates the
''' required fields, repeats both focus checks and then sends the insert through a transaction.
''' </summary>
Public Class FrmManualWalletDeduction

  '///strings declared...
  '///form level...
  Dim Sv_TblNm As String = "M_CompBankersMaster"
  Dim Sv_TempTblNm As String = "TempCompBankersMaster"
  ''' <summary>
  ''' The table and field names here are used only to build the form's Tag at load.
  ''' </summary>
  Dim Sv_DisFld As String = "BranchName"
  Dim Sv_ValFld As String = "CBCode"
  ''' <summary>
  ''' Form-level loop counter, reused by Check_IsValidate.
  ''' </summary>
  Dim i As Integer
  Dim Flag As Integer


  Private Sub FrmManualWalletDeduction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '///For Active Form Related Works...
    AccessibleDescription = (Me.Name & ":" & Me.Text)
    ' Builds "TRN;M_CompBankersMaster;CBCode,BranchName;N" from the fields above.
    Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";N"
    Dim PrefixCond, PartyCond As String
    ' HO sellers get no party restriction; other sellers are limited by SoldByPartyCond.
    If SoldByIsHO Then
      PartyCond = ""
      PrefixCond = ""
    Else
      PartyCond = SoldByPartyCond
      PrefixCond = " AND Prefix<>'C'"
    End If

    '///Dynamic Style Allocation...
    Fill_FastConditionalCombo("M_GroupMaster", Grp_NotSupplrTranport, CmbGroup, "GLevel", "GroupName", "GroupId", False, "ALL", "-- No Group Found --", False, False, True, False)
    ' The lookup descriptor is table; condition with PartyName Like filter; display column; 0;
    ' flag, where the flag is N here and Y once the party name is typed.
    Me.AccessibleName = "M_LedgerMaster;" & Grp_NotSupplrTranport & PartyCond & " And PartyName Like '%" & Replace(Trim(CType(sender, Object).Text), "'", "''") & "%';PartyName;" & 0 & ";N"
    DevComponents.DotNetBar.StyleManager.Style = StyleType
    PnlBorder.Tag = " F6 - Create New Bank."
    '//Wallet Types...
    Combo_PartyWalletType(CmbWalletType)
    ' The reset runs before the seller defaults below, so those defaults are not cleared again.
    Reset_Form()
    If UCase(TxtPartyName.Text) = "" Then
      TxtPartyName.Text = Trim(SoldBy_Name)
      TxtPartyCode.Text = Trim(SoldBy)
    End If
    Flag = 1
  End Sub

  '//wallet Type combo...
  Private Sub Combo_PartyWalletType(ByVal CmbNm As ComboBox)
    ' SelectedValue yields these one-letter codes, which drive the balance lookups and the columns
    ' Save_Record writes.
    Dim Tbl As DataTable = New DataTable
    Tbl.Columns.Add("ValFld", GetType(String))
    Tbl.Columns.Add("DisFld", GetType(String))
    Tbl.Rows.Add("N", "Non VelraTec")
    Tbl.Rows.Add("E", "VelraTec")
    Tbl.Rows.Add("P", "PV Wallet")

    CmbNm.DataSource = Tbl
    CmbNm.DisplayMember = "DisFld"
    CmbNm.ValueMember = "ValFld"
  End Sub

  Private Sub FrmManualWalletDeduction_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    ' Swallows these characters so they do not reach the text that SQL and Like filters are built
    ' from.
    If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then
      e.Handled = True
    End If
  End Sub

  Private Sub FrmManualWalletDeduction_Click(sender As Object, e As System.EventArgs) Handles MyBase.Click
    TxtPartyName.SelectAll()
    TxtPartyName.Focus()
  End Sub

  Private Sub FrmManualWalletDeduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    ' Enter acts as Tab, Esc closes the form and F5 clears it.
    If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    If e.KeyCode = Keys.Escape Then Me.Close()
    If e.KeyCode = Keys.F5 Then Reset_Form()
  End Sub

  Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
    Me.Close()
  End Sub

  Private Sub Save_Record()
    Dim Party, Wallet_State, Wallet_StateDetail, VoucherNo, BType, Exception_Message, Check_Value, DrToNarrtn, Wallet_DrCr As Object
    Dim NewVocNo, AccountPayMode As String
    '///These variables are used for Wallet Functionality...
    Wallet_State = "" : BType = "" : VoucherNo = ""
    Wallet_StateDetail = "" : NewVocNo = ""
    Exception_Message = ""
    Wallet_DrCr = "W" : AccountPayMode = "W"
    ' For PV Wallet, AccParentKey is written as P and AccTransKey as E; for the other types,
    ' AccParentKey is W and AccTransKey is the selected code.
    Dim WalletType As String = Trim(CmbWalletType.SelectedValue)
    If CmbWalletType.SelectedValue = "P" Then
      AccountPayMode = Trim(CmbWalletType.SelectedValue)
      WalletType = "E"
    End If
    Check_Value = "Wallet Balance has been deducted successfully."
    ' Re-runs both focus checks so the balance is current before the amount test. With a balance
    ' of 500 and an amount of 600, the amount becomes 0 and the save is skipped.
    TxtPartyName_LostFocus(Nothing, EventArgs.Empty)
    TxtAmount_LostFocus(Nothing, EventArgs.Empty)
    Sql = ""
    If Val(TxtAmount.Text) > 0 Then
      Try
        '///Ledger Entry...
        Sql = Sql & " INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,"
        Sql = Sql & "RefNo,BType,AccDocNo,AccDocType,AccDocDate,AccRemark,AccParentKey,ActiveStatus,UserId,UserName,MACAdrs,Version,WalletAmount,DrToNarration,AccTransKey)"
        ' The next voucher number is Max+1, read under UPDLOCK and HOLDLOCK; RefNo repeats the
        ' same subquery, so a maximum of 41 gives VoucherNo 42 and RefNo WD42.
        Sql = Sql & " SELECT " & Val(FSessId) & ",(SELECT IsNull(Max(VoucherNo),0)+1 as VoucherNo FROM TrnVoucher WITH (UPDLOCK, HOLDLOCK))as VoucherNo,"
        Sql = Sql & "'" & Format(Get_ServerDate, "dd-MMM-yyyy") & "','" & Replace(Trim(SoldBy), "'", "''") & "','" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "','" & Trim("WD") & "','" & Val(TxtAmount.Text) & "',"
        Sql = Sql & "'" & Replace(Trim(TxtNarration.Text), "'", "''") & "','WD'+ cast((SELECT IsNull(Max(VoucherNo),0)+1 as VoucherNo FROM TrnVoucher WITH (UPDLOCK, HOLDLOCK)) as Varchar),'" & Trim(Wallet_DrCr) & "','" & Val(UserId) & "','Manual Wallet Deduction ',"
        Sql = Sql & "GetDate(),'','" & Trim(AccountPayMode) & "','Y','" & Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Replace(Trim(MAC_Address), "'", "''") & "','" & Trim("v25.01.001") & "'," & Val(TxtAmount.Text) & ",'" & Replace(Trim(TxtNarration.Text), "'", "''") & "','" & Replace(Trim(WalletType), "'", "''") & "'"

        ' The statement goes through Add_SqlTransaction before MyWs.FireQuery runs it with the DSN
        ' credentials.
        Sql = Add_SqlTransaction(Sql)
        MyWs.FireQuery(Sql, DsnName, UserName, Passw)
        MsgBox(Check_Value, MsgBoxStyle.Question, "Deducted!!!")
        ' The seller's own wallet balance is re-read only when the deduction was taken from the
        ' seller's account.
        If Trim(SoldBy) = Trim(TxtPartyCode.Text) Then
          Get_PartyWalletBalance(SoldBy, "A")
        End If
        Reset_Form()
        CmbGroup.Focus()
        CmbGroup.SelectAll()
      Catch ex As Exception
        MsgBox("Record Not Saved." & vbNewLine & "Error: " & ex.Message, MsgBoxStyle.Critical, "Error!!!")
        CmbGroup.Focus()
        CmbGroup.SelectAll()
      End Try
    Else
      TxtAmount.Focus()
      TxtAmount.SelectAll()
    End If
  End Sub

  Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
    '///For Active Screen Button's Related Works...
    BtnSave.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    ' The button stays disabled during validation and save to stop a second click; Save_Record
    ' catches its own errors, so the button is always re-enabled.
    If Check_IsValidate() Then Save_Record()
    '///For Active Screen Button's Related Works...
    BtnSave.Enabled = True
    Me.Cursor = Cursors.Default
  End Sub

  Public Sub Reset_Form()
    Dim ctl As Control
    BtnSave.Text = "&Save "
    ' Only TextBoxes that sit directly in PnlBorder are cleared; CmbGroup is moved to its first
    ' item, and CmbWalletType is not changed.
    For Each ctl In PnlBorder.Controls
      If TypeOf ctl Is TextBox Then ctl.Text = "" : ctl.AccessibleDescription = ""
    Next
    CmbGroup.SelectedIndex = 0
  End Sub

  Private Function Check_IsValidate() As Boolean
    Dim ctrl As Windows.Forms.Control
    ' Control names and messages are paired by position; the first blank, enabled match in
    ' PnlBorder order stops validation.
    Dim ControlName As String = TxtPartyName.Name & ";" & TxtPartyCode.Name & ";" & TxtAmount.Name & ";" & TxtNarration.Name & ";" & CmbWalletType.Name 'Setting Control Name
    Dim LedgerName As String = "Enter Party;Enetr Party;Enter Amount;Enter Narration;Select Wallet Type" 'setting Massagename here
    Dim ctrname() As String = ControlName.Split(";")
    Dim Ldgnm() As String = LedgerName.Split(";")
    For Each ctrl In PnlBorder.Controls
      For i = 0 To UBound(ctrname)
        If ctrl.Text = "" And ctrl.Name = ctrname(i) And ctrl.Enabled = True Then
          MsgBox("Please " & Ldgnm(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
          ctrl.Focus()
          Return False
        End If
      Next
    Next
    Return True
  End Function

  Private Sub TxtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus, CmbWalletType.LostFocus
    ' PV Wallet uses its own balance call with "A"; other types pass their N or E code.
    If CmbWalletType.SelectedValue = "P" Then
      TxtAvailBal.Text = Get_PartyPVWalletBalance(Trim(TxtPartyCode.Text), "A")
    Else
      TxtAvailBal.Text = Get_PartyWalletBalance(Trim(TxtPartyCode.Text), Trim(CmbWalletType.SelectedValue))
    End If
  End Sub

  Private Sub TxtParty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
    Dim DepoCond As String = ""
    Dim PartyCnd As String = "1=1 "
    ' "1=1 " gives a base condition that later AND clauses can be appended to, even when no seller
    ' restriction applies.
    If SoldByIsHO = True Or Trim(SoldBy) = Trim(MotherDepotCode) Then
      PartyCnd += ""
    Else
      PartyCnd += SoldByPartyCond
    End If
    '///Here Manual party searching..
    PartyCnd = PartyCnd & " AND " & Grp_NotSupplrTranport
    ' Limits parties to the selected group; if nothing is selected, Val gives GroupId 0.
    PartyCnd = PartyCnd & "AND GroupId= " & Val(CmbGroup.SelectedValue) & ""
    AccessibleName = "M_LedgerMaster;" & PartyCnd & " And PartyName Like '%" & Replace(Trim(CType(sender, Object).Text), "'", "''") & "%';PartyName;" & 0 & ";Y"
    ' With the flag now Y, FrmMDINew is asked to apply the updated descriptor to its search grid.
    FrmMDINew.Get_ActiveFormDtl(True, Nothing)
  End Sub

  Private Sub TxtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
    If e.KeyCode = Keys.Down Then
      ' Row 1 is the first row focused, so focus moves into the grid only when it has more than
      ' one row.
      If FrmMDINew.GridData.Rows > 1 Then
        FrmMDINew.GridData.Focus()
        FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
      Else
        CType(sender, Object).Focus()
      End If
    End If
  End Sub

  Private Sub TxtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.LostFocus
    ' Both sides go through Val, so a blank balance counts as 0 and then rejects any positive
    ' amount.
    If Val(TxtAmount.Text) > Val(TxtAvailBal.Text) Then
      MsgBox("Amount can't be greater than Available Balance.", MsgBoxStyle.Critical, "Invalid!!!")
      TxtAmount.Text = 0
      TxtAmount.Focus()
    End If
  End Sub

  Private Sub BtnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReset.Click
    '///For Active Screen Button's Related Works...
    BtnReset.Enabled = False
    BtnReset.Cursor = Cursors.WaitCursor

    Reset_Form()
    '///For Active Screen Button's Related Works...
    BtnReset.Enabled = True
    BtnReset.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Does nothing; the balance is refreshed in the wallet-type LostFocus handler instead.
  ''' </summary>
  Private Sub CmbWalletType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWalletType.SelectedIndexChanged
  End Sub
End Class
