Imports System.Data.SqlClient

''' <summary>
''' Suppliers are ledger parties of group GrpId_Supplr (5); the MDI's search lists only that group
''' for this form.
''' </summary>
Partial Public Class FrmSupplierMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim Sv_TblNm As String = Tbl_PartyMstr
    Dim Sv_DisFld As String = "PartyName"
    Dim Sv_ValFld As String = "PartyCode"

    Private Sub FrmSupplierMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        Fill_FastConditionalCombo("M_StateDivMaster", "", CmbState, "StateName", "StateName", "StateCode", False, "ALL", "-- No State Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_CityStateMaster", "", CmbCity, "CityName", "CityName", "CityCode", False, "ALL", "-- No City Found --", False, False, True, False)
        Obj_Cls.Combo_GSTRegType(CmbGSTRegType, Me, False)
        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Reset_Form()
    End Sub

    Private Sub FrmSupplierMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmSupplierMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F5 Then Reset_Form()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Save_Record()
    End Sub

    ''' <summary>
    ''' Back to a new record: boxes empty, status Active and the button reading "&amp;Save ", the
    ''' caption the MDI's search turns into "&amp;Modify" when it loads a record.
    ''' </summary>
    Private Sub Reset_Form()
        For Each Ctl As Control In PnlBorder.Controls
            If TypeOf Ctl Is TextBox Then Ctl.Text = "" : Ctl.AccessibleDescription = ""
        Next
        CmbStatus.SelectedValue = "Y"
        BtnSave.Text = "&Save "
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' The next code of the group, as the party master makes it: the group's prefix and its next
    ''' PCode, two digits at least ("SU07"), moved on past a code already taken. Returns the PCode.
    ''' </summary>
    Private Function Get_MaxCode() As Integer
        Dim Sv_GrpPrefix As String = UCase(Trim(Get_FastSingleData("M_GroupMaster", "GroupId='" & Val(GrpId_Supplr) & "'", "", "Prefix", "SU")))
        Dim Sv_MaxCode As Integer = GenerateMaxCode(Sv_TblNm, "PCode", 1, "GroupId", Val(GrpId_Supplr))
        Do While Check_DuplicateRecord(Sv_TblNm, Sv_ValFld, Sv_GrpPrefix & Format(Sv_MaxCode, "00"))
            Sv_MaxCode = Sv_MaxCode + 1
        Loop
        TxtCode.Text = Sv_GrpPrefix & Format(Sv_MaxCode, "00")
        Return Sv_MaxCode
    End Function

    ''' <summary>
    ''' Inserts a new supplier under the next code of its group, or updates the loaded one, and
    ''' keeps the copy in Mstr_DS, which the MDI's search and the supplier combos read, in step.
    ''' </summary>
    Private Sub Save_Record()
        If Trim(TxtName.Text) = "" Then
            MsgBox("Please Enter Supplier Name.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            TxtName.Focus()
            Exit Sub
        End If
        Dim IsNewRw As Boolean = BtnSave.Text <> "&Modify"
        Try
            Dim Flds() As String = {"PartyCode", "PartyName", "Address1", "Address2", "Tehsil", "StateCode", "CityCode", "PinCode", "PhoneNo", "MobileNo", "E_MailAdd", "ContactPerson", "GSTRegType", "GSTIN", "Remarks", "ActiveStatus"}
            Dim Vals() As Object = {"", Trim(TxtName.Text), Trim(TxtAdd1.Text), Trim(TxtAdd2.Text), Trim(TxtTehsil.Text), CInt(Val(CmbState.SelectedValue)), CInt(Val(CmbCity.SelectedValue)), Trim(TxtPinCode.Text), Trim(TxtPhNo.Text), Trim(TxtMobNo.Text), Trim(TxtEMailAdd.Text), Trim(TxtCPerson.Text), Trim(CmbGSTRegType.SelectedValue), Trim(TxtGSTIN.Text), Trim(TxtRemarks.Text), CmbStatus.SelectedValue}
            If IsNewRw Then
                ' A new party also takes its running number, its group and no parent.
                Dim PCode As Integer = Get_MaxCode()
                Flds = Flds.Concat(New String() {"PCode", "GroupId", "ParentPartyCode"}).ToArray()
                Vals = Vals.Concat(New Object() {PCode, CInt(Val(GrpId_Supplr)), ""}).ToArray()
                Sql = "INSERT INTO M_LedgerMaster(PartyCode,PartyName,Address1,Address2,Tehsil,StateCode,CityCode,PinCode,PhoneNo,MobileNo,E_MailAdd,ContactPerson,GSTRegType,GSTIN,Remarks,ActiveStatus,PCode,GroupId,ParentPartyCode) " & _
                      "VALUES(@PartyCode,@PartyName,@Address1,@Address2,@Tehsil,@StateCode,@CityCode,@PinCode,@PhoneNo,@MobileNo,@E_MailAdd,@ContactPerson,@GSTRegType,@GSTIN,@Remarks,@ActiveStatus,@PCode,@GroupId,@ParentPartyCode)"
            Else
                Sql = "UPDATE M_LedgerMaster SET PartyName=@PartyName,Address1=@Address1,Address2=@Address2,Tehsil=@Tehsil,StateCode=@StateCode,CityCode=@CityCode,PinCode=@PinCode,PhoneNo=@PhoneNo,MobileNo=@MobileNo," & _
                      "E_MailAdd=@E_MailAdd,ContactPerson=@ContactPerson,GSTRegType=@GSTRegType,GSTIN=@GSTIN,Remarks=@Remarks,ActiveStatus=@ActiveStatus WHERE PartyCode=@PartyCode"
            End If
            Vals(0) = Trim(TxtCode.Text)
            Dim Cmd As New SqlCommand(Sql, Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Cmd.ExecuteNonQuery()
            Upd_Ins_RcrdInMstr_DS(Join(Flds, ";") & ";StateName;AStatus", Join(Vals, ";") & ";" & CmbState.Text & ";" & CmbStatus.Text, IsNewRw, Sv_ValFld & "='" & Replace(Vals(0), "'", "''") & "'", Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            Reset_Form()
        Catch ex As Exception
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
