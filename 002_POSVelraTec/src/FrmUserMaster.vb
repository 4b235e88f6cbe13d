Imports System.Data.SqlClient

''' <summary>
''' The users who log in (Inv_M_UserMaster): name, password, the party (branch) they sell for and
''' whether they are admins. Outside head office only the login's own branch is offered, as the
''' MDI's search lists only that branch's users.
''' </summary>
Partial Public Class FrmUserMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim Sv_TblNm As String = Tbl_UserMstr
    Dim Sv_DisFld As String = "UserName"
    Dim Sv_ValFld As String = "UserId"

    Private Sub FrmUserMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        Fill_FastConditionalCombo(Tbl_PartyMstr, IIf(SoldByIsHO, Grp_NotSupplrTranport, "PartyCode='" & Replace(SoldBy, "'", "''") & "'"), CmbBranch, "PartyName", "PartyName", "PartyCode", False, "ALL", "-- No Party Found --", False, False, True, False)
        Obj_Cls.Combo_YesNo(CmbIsAdmin, Me, False)
        CmbIsAdmin.Enabled = It_HasAdminRights
        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Reset_Form()
    End Sub

    Private Sub FrmUserMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmUserMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    ''' Back to a new record: boxes empty, not admin, status Active and the button reading
    ''' "&amp;Save ", the caption the MDI's search turns into "&amp;Modify" when it loads a record.
    ''' </summary>
    Private Sub Reset_Form()
        For Each Ctl As Control In PnlBorder.Controls
            If TypeOf Ctl Is TextBox Then Ctl.Text = "" : Ctl.AccessibleDescription = ""
        Next
        CmbIsAdmin.SelectedValue = "N"
        CmbStatus.SelectedValue = "Y"
        BtnSave.Text = "&Save "
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' Inserts a new user under the next UserId, or updates the loaded one, and keeps the copy in
    ''' Mstr_DS, which the MDI's search reads, in step. The login finds a user by name alone, so a
    ''' name another user has is refused; the user's group is the branch's.
    ''' </summary>
    Private Sub Save_Record()
        If Trim(TxtName.Text) = "" Or Trim(TxtPassword.Text) = "" Then
            MsgBox("Please Enter User Name and Password.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            TxtName.Focus()
            Exit Sub
        End If
        If Trim(CmbBranch.SelectedValue) = "" Or Trim(CmbBranch.SelectedValue) = "-1" Then
            MsgBox("Please Select Branch.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            CmbBranch.Focus()
            Exit Sub
        End If
        If Mstr_DS.Tables(Sv_TblNm).Select("UserName='" & Replace(Trim(TxtName.Text), "'", "''") & "' And UserId<>" & Val(TxtCode.Text)).Length > 0 Then
            MsgBox("User Name Already Exists.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            TxtName.Focus()
            Exit Sub
        End If
        Dim IsNewRw As Boolean = BtnSave.Text <> "&Modify"
        Try
            If IsNewRw Then TxtCode.Text = GenerateMaxCode(Sv_TblNm, Sv_ValFld, 1)
            Dim GroupId_ As Integer = Val(Get_FastSingleData(Tbl_PartyMstr, "PartyCode='" & Replace(Trim(CmbBranch.SelectedValue), "'", "''") & "'", "", "GroupId", "0"))
            Dim Flds() As String = {"UserId", "UserName", "Passw", "BranchCode", "GroupId", "IsAdmin", "Remarks", "ActiveStatus"}
            Dim Vals() As Object = {CInt(Val(TxtCode.Text)), Trim(TxtName.Text), Trim(TxtPassword.Text), Trim(CmbBranch.SelectedValue), GroupId_, CmbIsAdmin.SelectedValue, Trim(TxtRemarks.Text), CmbStatus.SelectedValue}
            If IsNewRw Then
                Sql = "INSERT INTO Inv_M_UserMaster(UserId,UserName,Passw,BranchCode,GroupId,IsAdmin,Remarks,ActiveStatus,LoginStatus) VALUES(@UserId,@UserName,@Passw,@BranchCode,@GroupId,@IsAdmin,@Remarks,@ActiveStatus,'N')"
            Else
                Sql = "UPDATE Inv_M_UserMaster SET UserName=@UserName,Passw=@Passw,BranchCode=@BranchCode,GroupId=@GroupId,IsAdmin=@IsAdmin,Remarks=@Remarks,ActiveStatus=@ActiveStatus WHERE UserId=@UserId"
            End If
            Dim Cmd As New SqlCommand(Sql, Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Cmd.ExecuteNonQuery()
            Upd_Ins_RcrdInMstr_DS(Join(Flds, ";") & ";AStatus", Join(Vals, ";") & ";" & CmbStatus.Text, IsNewRw, Sv_ValFld & "=" & Vals(0), Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            Reset_Form()
        Catch ex As Exception
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
