''' <summary>
''' Registers a party payment request and, for head-office users, approves it and posts a matching
''' voucher in the same SQL batch. Load sets up party filtering and wallet options from SoldByIsHO,
''' fills the bank, pay-mode and wallet-type combos, then resets the inputs. Save runs
''' Check_IsValidate before Save_Record. Save_Record reads the wallet checkbox's AccessibleName,
''' which the two wallet CheckedChanged handlers set to "W" or "P", to decide whether to add wallet
''' columns. Typing in the party name rewrites Me.AccessibleName as a lookup descriptor and asks
''' FrmMDINew to refresh its grid, and Down arrow moves focus into that grid.
''' </summary>
Public Class FrmPaymentRequest
    Dim Sv_TblNm As String = "M_CompBankersMaster"
    Dim Sv_TempTblNm As String = "TempCompBankersMaster"
    Dim Sv_DisFld As String = "BranchName"
    Dim Sv_ValFld As String = "CBCode"
    Dim i As Integer
    ''' <summary>
    ''' Stays 0 until Load finishes, so CmbPayMode_SelectedValueChanged can tell selection changes
    ''' made while the combos are filled from later ones.
    ''' </summary>
    Dim Flag As Integer

    Private Sub FrmPaymentRequest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Packs the record kind, table and value,display fields into one semicolon-delimited
        ' string, e.g. "TRN;M_CompBankersMaster;CBCode,BranchName;N".
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";N"
        Dim AddCondDisValMem As String
        Dim AddConPref As String
        ' Head-office users get no party filter and both wallet checkboxes. Other users are
        ' restricted by SoldByPartyCond, and pay modes with Prefix 'C' are excluded for them.
        If SoldByIsHO Then
            AddCondDisValMem = ""
            AddConPref = ""
            ChkBxTransferInWalletAc.Visible = True
            ChkBxTransferInPVWalletAc.Visible = True
        Else
            AddCondDisValMem = SoldByPartyCond
            AddConPref = " AND Prefix<>'C'"
            ChkBxTransferInPVWalletAc.Visible = False
            ChkBxTransferInWalletAc.Visible = False
        End If
        ' Only head office may pick another party. Everyone else stays on the SoldBy party that
        ' Reset_Form fills in.
        TxtPartyName.Enabled = SoldByIsHO
        ' Lookup descriptor in the form table;condition;display column;0;flag, which
        ' TxtParty_TextChanged later rebuilds with the flag "Y".
        Me.AccessibleName = "M_LedgerMaster;" & Grp_NotSupplrTranport & AddCondDisValMem & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & 0 & ";N"

        DevComponents.DotNetBar.StyleManager.Style = StyleType

        ChkBxTransferInWalletAc.Checked = False

        '=============================================
        Fill_FastConditionalCombo("M_BankMaster", "" _
                                  , CmbBank, "BankName", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        '=============================================
        Fill_FastConditionalCombo("M_PayModeMaster", "IsForPayReq='Y'" & AddConPref _
                                  , CmbPayMode, "", "Paymode", "Prefix", False, "ALL", "-- No Mode Found --", False, False, False, False)
        '=============================================
        Obj_Cls.Combo_PartyWalletType(CmbWalletType, Me, False)
        '=============================================

        PnlBorder.Tag = " F6 - Create New Bank."

        ' Runs after the combos are filled so that setting CmbPayMode.SelectedValue to "BD" can
        ' match a loaded item.
        Reset_Form()

        If UCase(TxtPartyName.Text) = "" Then
            TxtPartyName.Text = Trim(SoldBy_Name)
            TxtPartyCode.Text = Trim(SoldBy)
        End If

        Flag = 1
    End Sub

    Private Sub FrmPaymentRequest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Discards quote, equals, hyphen, semicolon, percent and backslash keystrokes, which carry
        ' meaning in the SQL and delimited strings this form builds. One consequence is that a
        ' minus sign cannot be typed into the amount.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" _
         Or e.KeyChar = "%" Or e.KeyChar = "\" Then
            e.Handled = True
        End If
    End Sub
    Private Sub FrmPaymentRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        TxtPartyName.SelectAll()
        TxtPartyName.Focus()
    End Sub

    Private Sub FrmPaymentRequest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control like Tab.
            SendKeys.Send("{Tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F5 Then
            Reset_Form()
        End If
        If e.KeyCode = Keys.F6 Then
            ' The wait panel and cursor are set before Open_Form and restored after it returns,
            ' the same sequence as LblAddNew_Click. F6 is the key advertised in PnlBorder.Tag.
            FrmMDINew.PnlPleaseWt.Visible = True
            LblAddNew.BorderStyle = BorderStyle.Fixed3D
            Me.Cursor = Cursors.WaitCursor
            Open_Form(My.Forms.FrmBankMaster)
            FrmMDINew.PnlPleaseWt.Visible = False
            LblAddNew.BorderStyle = BorderStyle.None
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds one SQL batch and sends it in a single FireQuery call. For head office, the batch
    ''' holds a TrnVoucher insert plus a request with Status "A" and approval columns. Otherwise it
    ''' holds only a request with Status "P".
    ''' </summary>
    Private Sub Save_Record()
        Dim ReqStatus As Object = ""
        Dim InsVocher As Object = ""
        Dim InsApproveCol As Object = ""
        Dim InsApproveVal As Object = ""
        Dim InsApproveNrrton As Object = ""
        Dim ApproveMsg As Object = ""
        Dim AddColonAccDocNoInsrt As Object = ""
        Dim AddCol As Object = ""
        Dim InsAcctKey As String = ""

        InsVocher = "A"
        If SoldByIsHO Then
            InsApproveNrrton = "Registered Request With Approval: " & Replace(Trim(TxtNarration.Text), "'", "''")
            ' The seven approval column names must stay in the same order as the seven values in
            ' InsApproveVal. Both are appended right after WalletType in the request insert.
            InsApproveCol = _
           ",ApproveByUserId,ApproveBy,ApproveDate,ApproveNarration,ApproveMACAdrs,ApproveRTS,AccType"
            InsApproveVal = _
                ",'" & Val(UserId) & "' ApproveByUserId,'" & Trim(LoginUserNm) & _
                "' ApproveBy,'" & Format(Get_ServerDate(), "dd-MMM-yyyy") & _
                "' ApproveDate,'" & Trim(InsApproveNrrton) & _
                "' ApproveNarration,'" & Trim(MAC_Address) & _
               "' ApproveMACAdrs,GetDate() ApproveRTS,'W' AccType"
            ReqStatus = "A"

            ApproveMsg = "Payment request has been registered & approved successfully."
        Else
            InsApproveCol = ""
            InsApproveVal = ""
            InsApproveNrrton = ""
            ReqStatus = "P"
            ApproveMsg = "Payment request has been registered successfully."
        End If
        ' Holds "W" or "P" as set by the wallet checkbox handlers. Any other value adds no wallet
        ' columns.
        AddColonAccDocNoInsrt = Trim(ChkBxTransferInWalletAc.AccessibleName)
        If Trim(AddColonAccDocNoInsrt) = "W" Or Trim(AddColonAccDocNoInsrt) = "P" Then
            ' These columns go only into the TrnVoucher insert, so they take effect only for head
            ' office. Example: amount 500 with wallet type E gives ",500,'<narration>','E'".
            AddCol = ",WalletAmount,DrToNarration,AccTransKey"
            InsAcctKey = "," & Val(TxtAmount.Text) & ",'" & Replace(Trim(TxtNarration.Text), "'", "''") & "','" & Trim(CmbWalletType.SelectedValue) & "'"
        End If

        Sql = ""
        Try
            ' InsApproveVal is non-empty only in the head-office branch, so only head office
            ' writes a voucher.
            If InsApproveVal <> "" Then
                Sql &= " INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,"
                Sql &= "RefNo,BType,AccDocNo,AccDocType,AccDocDate,AccRemark,AccParentKey,ActiveStatus,UserId,UserName,MACAdrs,Version" & AddCol & ")"

                ' VoucherNo is the highest existing number plus one. RefNo is computed from
                ' TrnPartyPaymentRequest before the request row is inserted later in the batch, so
                ' it equals the ReqNo that insert will compute.
                Sql &= " SELECT " & Val(FSessId) & ",(SELECT IsNull(Max(VoucherNo),0)+1 as VoucherNo FROM TrnVoucher)as VoucherNo,"
                Sql &= "'" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "' VoucherDate,'" & Trim(SoldBy) & "' DepoCode," & _
                        "'" & Trim("RT") & "' DrTo,'" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "' CrTo,'" & Val(TxtAmount.Text) & "' Amount,"

                ' AccDocNo receives the numeric UserId value.
                Sql &= "'" & Trim(InsApproveNrrton) & "' as Narration,(Select IsNull(Max(ReqNo),0)+1 From TrnPartyPaymentRequest) RefNo,'" & Trim(InsVocher) & "','" & Val(UserId) & "' as AccDocNo" & _
                    ",'Payment Approval' as AccDocType,"
                Sql &= "GetDate() as AccDocDate,'' as AccRemark,'" & Trim(AddColonAccDocNoInsrt) & "' as AccParentKey,'Y' as ActiveStatus" & _
                        ",'" & Val(UserId) & "' UserId,'" & Trim(LoginUserNm) & _
                        "' UserName,'" & Trim(MAC_Address) & _
                        "' MACAdrs,'" & Trim("v25.01.001") & "' Version" & _
                        InsAcctKey & "; "
            End If

            '=====================================================
            Sql += "INSERT INTO TrnPartyPaymentRequest(FSessId,PSessId,ReqNo,ReqDate,PartyCode,PayPrefix,PayMode,BankCode,"
            Sql &= "BankName,RefNo,RefDate,Amount,Narration,Status,WalletType" & InsApproveCol
            Sql += ",UserID,UserName,MACAdrs,Version)"

            ' ReqNo is max plus one, e.g. highest 41 gives 42. On an empty table IsNull makes it
            ' 0+1 = 1.
            Sql += " SELECT " & Val(FSessId) & "," & Val(PSessId) & ",(Select IsNull(Max(ReqNo),0)+1 From TrnPartyPaymentRequest) as ReqNo,"
            Sql += "'" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "'," & _
            "'" & UCase(Replace(Trim(CmbPayMode.SelectedValue), "'", "''")) & "','" & Replace(Trim(CmbPayMode.Text), "'", "''") & "','" & Val(CmbBank.SelectedValue) & "',"

            Sql &= "'" & Replace(Trim(CmbBank.Text), "'", "''") & "','" & Replace(Trim(TxtRefNo.Text), "'", "''") & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Val(TxtAmount.Text) & "','" & Replace(Trim(TxtNarration.Text), "'", "''") & "','" & Trim(ReqStatus) & "','" & Trim(CmbWalletType.SelectedValue) & "'" & InsApproveVal

            Sql += ",'" & Val(UserId) & "','" & Trim(LoginUserNm) & "','" & Trim(MAC_Address) & "','" & Trim("v25.01.001") & "'"
            '=====================================================

            Sql = Add_SqlTransaction(Sql)

            MyWs.FireQuery(Sql, DsnName, UserName, Passw)

            MsgBox(ApproveMsg, MsgBoxStyle.Question, "Generated!!!")

            ' Refreshes the wallet balance only when the request is for the logged-in party
            ' itself.
            If Trim(SoldBy) = Trim(TxtPartyCode.Text) Then
                Get_PartyWalletBalance(SoldBy, "A")
            End If

            Reset_Form()
        Catch ex As Exception
            ' The form is not reset on failure, so the user's input stays for another attempt.
            MsgBox("Record Not Saved." & vbCrLf & "Error: " & ex.Message, MsgBoxStyle.Critical, "Error!!!")
            TxtPartyName.SelectAll()
            TxtPartyName.Focus()
        End Try
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled during the save to block a second click. It is re-enabled on every path because
        ' Save_Record catches its own exceptions.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If Check_IsValidate() = True Then
            Save_Record()
        End If
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears only TextBoxes placed directly in PnlBorder. Combos and checkboxes keep their state
    ''' apart from the pay mode, which returns to "BD".
    ''' </summary>
    Sub Reset_Form()
        BtnSave.Text = "&Save "

        For Each ctls As Control In PnlBorder.Controls
            If TypeOf ctls Is TextBox Then
                ctls.Text = ""
                ctls.AccessibleDescription = ""
            End If
        Next

        TxtPartyName.Text = Trim(SoldBy_Name)
        TxtPartyCode.Text = Trim(SoldBy)

        ' The date is formatted as text and then assigned back to Value through implicit
        ' conversion.
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        CmbPayMode.SelectedValue = "BD"


    End Sub
    ''' <summary>
    ''' The name list and message list are split on ";" and paired by index. The first blank,
    ''' enabled control in PnlBorder order is reported, e.g. an empty amount shows "Please Enter
    ''' Amount." and gets focus. Controls outside PnlBorder are not checked.
    ''' </summary>
    Private Function Check_IsValidate() As Boolean
        Dim StrFirstChk As String = TxtPartyName.Name & ";" & TxtPartyCode.Name & ";" & _
            TxtAmount.Name & ";" & TxtRefNo.Name & ";" & CmbBank.Name & ";" & TxtNarration.Name
        Dim StrSecondChk As String = "Enter Party;Enter Party;Enter Amount;Enter Ref.No.;Select Bank;Enter Narration"

        ' The wallet type joins the checks only when its combo is enabled and holds no items.
        If CmbWalletType.Items.Count = 0 And CmbWalletType.Enabled = True Then
            StrFirstChk = StrFirstChk & ";" & CmbWalletType.Name
            StrSecondChk = StrSecondChk & ";" & "Select Wallet Type"
        End If

        Dim StrChk() As String = StrFirstChk.Split(";")
        Dim StrMsg() As String = StrSecondChk.Split(";")

        For Each ctls As Control In PnlBorder.Controls
            ' Uses the form-level i as the loop counter.
            For i = 0 To UBound(StrChk)
                If ctls.Text = "" And ctls.Name = StrChk(i) And ctls.Enabled = True Then
                    MsgBox("Please " & StrMsg(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    ctls.Focus()
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    Private Sub LblAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAddNew.Click
        FrmMDINew.PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        Open_Form(My.Forms.FrmBankMaster)
        FrmMDINew.PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the lookup descriptor on every keystroke. Head office and the MotherDepotCode depot
    ''' see all parties, and the typed text is quote-doubled, e.g. O'Neil becomes '%O''Neil%'.
    ''' </summary>
    Private Sub TxtParty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        '=================================================
        Dim SetAccessName As String = ""
        '=================================================
        Dim EmpCond As String
        EmpCond = "1=1 "
        '=================================================
        If SoldByIsHO Or Trim(SoldBy) = Trim(MotherDepotCode) Then
            EmpCond = EmpCond & ""
        Else
            EmpCond = EmpCond & SoldByPartyCond
        End If
        '=================================================
        EmpCond = EmpCond & " AND " & Grp_NotSupplrTranport
        '=================================================
        Me.AccessibleName = "M_LedgerMaster;" & EmpCond & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & 0 & ";Y"

        ' Tells the MDI parent to reread this form's AccessibleName and refresh its lookup.
        FrmMDINew.Get_ActiveFormDtl(True, Nothing)
        '=================================================
    End Sub

    Private Sub TxtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Moves into the grid only when it has more rows than just row 0, focusing row 1 in
            ' the active column.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub
    Private Sub CmbPayMode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPayMode.SelectedValueChanged
        If Flag = 1 Then

        End If
    End Sub

    ''' <summary>
    ''' Ticking this box unticks the PV box first. That box's own handler clears AccessibleName and
    ''' re-enables the wallet-type combo, and only then is "W" written.
    ''' </summary>
    Private Sub ChkBxTransferInWalletAc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBxTransferInWalletAc.CheckedChanged
        If sender.Checked = True Then
            ChkBxTransferInPVWalletAc.Checked = False
            sender.ForeColor = Color.Blue
            ChkBxTransferInWalletAc.AccessibleName = "W"
        Else
            sender.ForeColor = Color.Black
            ChkBxTransferInWalletAc.AccessibleName = ""
        End If
    End Sub

    ''' <summary>
    ''' The wallet-type combo follows this checkbox's visibility. When it is hidden for
    ''' non-head-office users, the wallet type is forced to "N".
    ''' </summary>
    Private Sub ChkBxTransferInWalletAc_VisibleChanged(sender As Object, e As EventArgs) Handles ChkBxTransferInWalletAc.VisibleChanged
        LblWalletType.Enabled = ChkBxTransferInWalletAc.Visible
        CmbWalletType.Enabled = ChkBxTransferInWalletAc.Visible

        If CmbWalletType.Enabled = False Then
            CmbWalletType.SelectedValue = "N"
        End If
    End Sub

    ''' <summary>
    ''' Locks the wallet type to "E" and marks the request with "P". Unticking the other box on the
    ''' next-but-two line must come before "P" is written, because that box's handler clears
    ''' AccessibleName.
    ''' </summary>
    Private Sub ChkBxTransferInPVWalletAc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBxTransferInPVWalletAc.CheckedChanged
        If sender.Checked = True Then
            CmbWalletType.Enabled = False
            CmbWalletType.SelectedValue = "E"
            ChkBxTransferInWalletAc.Checked = False
            sender.ForeColor = Color.Blue
            ChkBxTransferInWalletAc.AccessibleName = "P"
        Else
            sender.ForeColor = Color.Black
            ChkBxTransferInWalletAc.AccessibleName = ""
            CmbWalletType.Enabled = True
        End If
    End Sub
End Class
