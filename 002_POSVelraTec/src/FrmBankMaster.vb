Imports System.Data.SqlClient

Partial Public Class FrmBankMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The table and its value and display columns, shared by the form's Tag, the code generator
    ''' and the Mstr_DS condition, so changing one here changes all three.
    ''' </summary>
    Dim Sv_TblNm As String = Tbl_BankMstr
    Dim Sv_DisFld As String = "BankName"
    Dim Sv_ValFld As String = "BankCode"

    Private Sub FrmBankMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' The Tag packs the table and its fields, e.g. "LOADCMB;" & Tbl_BankMstr &
        ' ";BankCode,BankName;Y".
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        ' The status combo is bound before Reset_Form, so its SelectedValue "Y" has a list to
        ' select from.
        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Reset_Form()
    End Sub

    Private Sub FrmBankMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Blocking ";" keeps the Join with ";" in Save_Record from splitting a typed name into two
        ' values.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmBankMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            ' Only text boxes placed directly on PnlBorder are cleared, and their
            ' AccessibleDescription is cleared with them.
            If TypeOf Ctl Is TextBox Then Ctl.Text = "" : Ctl.AccessibleDescription = ""
        Next
        CmbStatus.SelectedValue = "Y"
        BtnSave.Text = "&Save "
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' Inserts a new bank under the next BankCode, or updates the loaded one, and keeps the copy in
    ''' Mstr_DS, which the MDI's search and the bank combos read, in step.
    ''' </summary>
    Private Sub Save_Record()
        If Trim(TxtName.Text) = "" Then
            MsgBox("Please Enter Bank Name.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            TxtName.Focus()
            Exit Sub
        End If
        ' Only the exact caption "&Modify" means update, so Reset_Form's "&Save " with its
        ' trailing space always inserts.
        Dim IsNewRw As Boolean = BtnSave.Text <> "&Modify"
        Try
            ' The new code is written into TxtCode first, so Vals(0) below carries it into the
            ' insert and the Mstr_DS condition.
            If IsNewRw Then TxtCode.Text = GenerateMaxCode(Sv_TblNm, Sv_ValFld, 1)
            Dim Flds() As String = {"BankCode", "BankName", "Remarks", "ActiveStatus"}
            ' Vals must keep Flds' order, because each parameter is named from Flds(I); Val turns
            ' blank code text into 0.
            Dim Vals() As Object = {CInt(Val(TxtCode.Text)), Trim(TxtName.Text), Trim(TxtRemarks.Text), CmbStatus.SelectedValue}
            If IsNewRw Then
                Sql = "INSERT INTO M_BankMaster(BankCode,BankName,Remarks,ActiveStatus) VALUES(@BankCode,@BankName,@Remarks,@ActiveStatus)"
            Else
                Sql = "UPDATE M_BankMaster SET BankName=@BankName,Remarks=@Remarks,ActiveStatus=@ActiveStatus WHERE BankCode=@BankCode"
            End If
            Dim Cmd As New SqlCommand(Sql, Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Cmd.ExecuteNonQuery()
            ' For BankCode 5 the condition is "BankCode=5", and the copy also gets AStatus from
            ' the combo's display text.
            Upd_Ins_RcrdInMstr_DS(Join(Flds, ";") & ";AStatus", Join(Vals, ";") & ";" & CmbStatus.Text, IsNewRw, Sv_ValFld & "=" & Vals(0), Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            Reset_Form()
        Catch ex As Exception
            ' On any failure the form is not reset, so the typed values stay for another attempt.
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
