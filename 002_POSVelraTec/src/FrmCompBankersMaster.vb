Imports System.Data.SqlClient

Partial Public Class FrmCompBankersMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Table name used in the form's Tag and passed as the table argument to GenerateMaxCode and
    ''' Upd_Ins_RcrdInMstr_DS.
    ''' </summary>
    Dim Sv_TblNm As String = Tbl_CBankersMstr
    Dim Sv_DisFld As String = "BranchName"
    Dim Sv_ValFld As String = "CBCode"

    Private Sub FrmCompBankersMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Semicolon-separated descriptor built as LOADCMB;table;value field,display field;Y, for
        ' example "LOADCMB;<table>;CBCode,BranchName;Y".
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        Fill_FastConditionalCombo("M_BankMaster", "", CmbBank, "BankName", "BankName", "BankCode", False, "ALL", "-- No Bank Found --", False, False, True, False)
        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Reset_Form()
    End Sub

    Private Sub FrmCompBankersMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Blocks quote, equals, hyphen, semicolon, percent and backslash keystrokes that reach the
        ' form's KeyPress handler.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmCompBankersMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control instead of acting on the current one.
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
        ' Only text boxes placed directly on PnlBorder are cleared, together with their
        ' AccessibleDescription. Combos keep their selection, except the status combo set below.
        For Each Ctl As Control In PnlBorder.Controls
            If TypeOf Ctl Is TextBox Then Ctl.Text = "" : Ctl.AccessibleDescription = ""
        Next
        CmbStatus.SelectedValue = "Y"
        BtnSave.Text = "&Save "
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' Inserts a new company bank account under the next CBCode, or updates the loaded one, and
    ''' keeps the copy in Mstr_DS (which also holds the bank's name), read by the MDI's search and
    ''' the payment forms' bank combos, in step.
    ''' </summary>
    Private Sub Save_Record()
        ' Val turns an empty or missing selected value into 0, so no selection fails this check.
        If Val(CmbBank.SelectedValue) <= 0 Then
            MsgBox("Please Select Bank.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            CmbBank.Focus()
            Exit Sub
        End If
        If Trim(TxtName.Text) = "" Then
            MsgBox("Please Enter Branch Name.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            TxtName.Focus()
            Exit Sub
        End If
        ' Any caption other than exactly "&Modify", including the "&Save " set by Reset_Form,
        ' means insert.
        Dim IsNewRw As Boolean = BtnSave.Text <> "&Modify"
        Try
            ' The generated code goes into the code box first, so Vals(0) below carries it into
            ' both the insert and the Mstr_DS key.
            If IsNewRw Then TxtCode.Text = GenerateMaxCode(Sv_TblNm, Sv_ValFld, 1)
            Dim Flds() As String = {"CBCode", "BranchName", "BankCode", "AcNo", "IFSCCode", "Remarks", "ActiveStatus", "UserId"}
            ' Values pair with Flds by position. The loop below names each parameter "@" plus the
            ' field at the same index, so both arrays need the same order and count.
            Dim Vals() As Object = {CInt(Val(TxtCode.Text)), Trim(TxtName.Text), CInt(Val(CmbBank.SelectedValue)), Trim(TxtAcNo.Text), Trim(TxtIFSCCode.Text), Trim(TxtRemarks.Text), CmbStatus.SelectedValue, UserId}
            If IsNewRw Then
                Sql = "INSERT INTO M_CompBankersMaster(CBCode,BranchName,BankCode,AcNo,IFSCCode,Remarks,ActiveStatus,UserId) VALUES(@CBCode,@BranchName,@BankCode,@AcNo,@IFSCCode,@Remarks,@ActiveStatus,@UserId)"
            Else
                Sql = "UPDATE M_CompBankersMaster SET BranchName=@BranchName,BankCode=@BankCode,AcNo=@AcNo,IFSCCode=@IFSCCode,Remarks=@Remarks,ActiveStatus=@ActiveStatus,UserId=@UserId WHERE CBCode=@CBCode"
            End If
            Dim Cmd As New SqlCommand(Sql, Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            ' The connection is opened only when it is not already open, and it is not closed
            ' here.
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Cmd.ExecuteNonQuery()
            ' The bank and status display texts are added as BankName and AStatus. The row key is
            ' CBCode=code, for example "CBCode=5".
            Upd_Ins_RcrdInMstr_DS(Join(Flds, ";") & ";BankName;AStatus", Join(Vals, ";") & ";" & CmbBank.Text & ";" & CmbStatus.Text, IsNewRw, Sv_ValFld & "=" & Vals(0), Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            ' The form resets only after both the database write and the Mstr_DS update succeed.
            Reset_Form()
        Catch ex As Exception
            ' On failure the entries and button caption stay as they were. A new record therefore
            ' tries again as an insert and takes a freshly generated code.
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
