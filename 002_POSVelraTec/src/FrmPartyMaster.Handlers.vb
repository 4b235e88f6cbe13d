Imports System.Data.SqlClient

Partial Public Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Save"

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Name, group, state and city must be given; the first one missing gets the focus.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean
        Dim Ctrls() As Control = {TxtName, CmbGroup, CmbState, CmbCity}
        Dim Mesg() As String = {"Enter Party Name", "Select Group", "Select State", "Select City"}
        For k As Integer = 0 To UBound(Ctrls)
            If Trim(Ctrls(k).Text) = "" Then
                MsgBox("Please " & Mesg(k) & ".", MsgBoxStyle.Critical, "...Blank Record")
                Ctrls(k).Focus()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Inserts a new party under the next code of its group and parent (Get_MaxCode), or updates
    ''' the one the MDI's search loaded ("&amp;Modify"), into the ledger columns the boxes' Tags
    ''' name. The copy in Mstr_DS, which the search and the party combos read, is kept in step.
    ''' </summary>
    Private Sub Save_Record()
        Dim IsNewRw As Boolean = BtnSave.Text <> "&Modify"
        Try
            If IsNewRw Then Get_MaxCode()
            ' A date of 2000-01-01 stands for "no GST registration date".
            Dim GSTRegDt As Date = IIf(ChkBxGSTRegDt.Checked, DTPGSTRegDt.Value.Date, New Date(2000, 1, 1))
            Dim Flds() As String = {"PartyCode", "PartyName", "GroupId", "ParentPartyCode", "Address1", "Address2", "Tehsil", "StateCode", "CityCode", "PinCode", "PhoneNo", "MobileNo", "FaxNo", _
                                    "E_MailAdd", "ContactPerson", "PANNo", "TINNo", "STaxNo", "CSTNo", "BankCode", "BankAcNo", "OnWebSite", "UserPartyCode", "PartyIdNo", "PartyFormNo", "PartyOwnIdNo", _
                                    "PartyOwnFormNo", "NewFld1", "GSTRegType", "GSTIN", "GSTINPartyCode", "GSTRegDate", "POSBillHeader", "Remarks", "ActiveStatus", "PCode"}
            Dim Vals() As Object = {Trim(TxtCode.Text), Trim(TxtName.Text), CInt(Val(CmbGroup.SelectedValue)), Trim(CmbParentParty.SelectedValue & ""), Trim(TxtAdd1.Text), Trim(TxtAdd2.Text), _
                                    Trim(TxtTehsil.Text), CInt(Val(CmbState.SelectedValue)), CInt(Val(CmbCity.SelectedValue)), Trim(TxtPinCode.Text), Trim(TxtPhNo.Text), Trim(TxtMobNo.Text), _
                                    Trim(TxtFaxNo.Text), Trim(TxtEMailAdd.Text), Trim(TxtCPerson.Text), Trim(TxtPANNo.Text), Trim(TxtTINNo.Text), Trim(TxtSTaxNo.Text), Trim(TxtCSTNo.Text), _
                                    Trim(CmbBank.SelectedValue & ""), Trim(TxtBankAcNo.Text), Trim(CmbOnWbSite.SelectedValue & ""), Trim(TxtUserPartyCode.Text), Trim(TxtIdNo.Text), _
                                    Trim(TxtIDsFormNo.Text), Trim(TxtOwnIdNo.Text), Trim(TxtOwnIDsFormNo.Text), Trim(TxtCINNo.Text), Trim(CmbGSTRegType.SelectedValue & ""), Trim(TxtGSTIN.Text), _
                                    Trim(CmbGSTINParty.SelectedValue & ""), GSTRegDt, Trim(TxtPOSInvoiceHeader.Text), Trim(TxtRemarks.Text), Trim(CmbStatus.SelectedValue & ""), CInt(Val(TxtPCode.Text))}
            If IsNewRw Then
                Sql = "INSERT INTO M_LedgerMaster(" & Join(Flds, ",") & ") VALUES(@" & Join(Flds, ",@") & ")"
            Else
                ' The party keeps its code and running number when modified.
                Sql = "UPDATE M_LedgerMaster SET "
                For I As Integer = 1 To UBound(Flds) - 1
                    Sql &= IIf(I > 1, ",", "") & Flds(I) & "=@" & Flds(I)
                Next
                Sql &= " WHERE PartyCode=@PartyCode"
            End If
            Dim Cmd As New SqlCommand(Sql, Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Cmd.ExecuteNonQuery()
            ' Only the columns the cached table has are written into it.
            Dim CFlds As String = "StateName", CVals As String = CmbState.Text
            For I As Integer = 0 To UBound(Flds)
                If Mstr_DS.Tables(Sv_TblNm).Columns.Contains(Flds(I)) Then CFlds &= ";" & Flds(I) : CVals &= ";" & Vals(I)
            Next
            Upd_Ins_RcrdInMstr_DS(CFlds, CVals, IsNewRw, Sv_ValFld & "='" & Replace(Vals(0), "'", "''") & "'", Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            Reset_Form()
        Catch ex As Exception
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

#End Region

#Region "State, City And Codes"

    ''' <summary>
    ''' The city list follows the state; the parent parties are those of the state.
    ''' </summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        If Flag = 1 Then
            Fill_FastConditionalCombo("M_CityStateMaster", "StateCode='" & Val(CmbState.SelectedValue) & "'", CmbCity, "CityName", "CityName", "CityCode", False, "ALL", "-- No City Found --", False, False, True, False)
        End If
    End Sub

    Private Sub CmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbState.LostFocus
        Fill_ParentPartyCombo()
    End Sub

    Private Sub CmbCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCity.LostFocus
        ' An empty pin code takes the city's.
        If Trim(TxtPinCode.Text) = "" Then TxtPinCode.Text = Get_FastSingleData("M_CityStateMaster", "CityCode='" & Val(CmbCity.SelectedValue) & "'", "", "PinCode", "")
    End Sub

    Private Sub LblAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAddNew.Click
        FrmMDINew.PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        Open_Form(FrmStateMaster)
        FrmMDINew.PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TxtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName.GotFocus
        TxtName.SelectAll()
    End Sub

    ''' <summary>
    ''' A new party may not take the name of one already in the ledger: the user is told, the name
    ''' is emptied and the box keeps the focus for another name (leaving it empty is not asked again).
    ''' </summary>
    Private Sub TxtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName.LostFocus
        TxtName.Text = Trim(TxtName.Text)
        If BtnSave.Text <> "&Modify" And TxtName.Text <> "" Then
            If Get_FastSingleData(Sv_TblNm, Sv_DisFld & "='" & Replace(TxtName.Text, "'", "''") & "'", "", Sv_ValFld, "") <> "" Then
                MsgBox("Party Name Already Exists.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
                TxtName.Text = ""
                TxtName.Focus()
            End If
        End If
    End Sub

    Private Sub TxtUserPartyCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUserPartyCode.LostFocus
        If BtnSave.Text <> "&Modify" And Trim(TxtUserPartyCode.Text) <> "" Then
            If Check_DuplicateRecord(Sv_TblNm, "UserPartyCode", Trim(TxtUserPartyCode.Text)) = True Then
                MsgBox("Party Code Already Exists.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
                TxtUserPartyCode.Text = ""
                TxtUserPartyCode.Focus()
            End If
        End If
    End Sub

#End Region

End Class
