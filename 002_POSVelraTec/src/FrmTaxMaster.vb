Imports System.Data.SqlClient

''' <summary>
''' The tax of a product in a state (M_TaxMaster, one row per ProdCode and StateCode). The MDI's
''' search lists Mstr_DS's M_TaxMaster, every product with its tax rows ("Not Registered" when it
''' has none).
''' </summary>
Partial Public Class FrmTaxMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim Sv_TblNm As String = Tbl_TaxMstr
    Dim Sv_DisFld As String = "ProductName"
    Dim Sv_ValFld As String = "ProdId"

    Private Sub FrmTaxMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld & ";Y"
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        Fill_FastConditionalCombo(Tbl_ProdMstr, "", CmbProduct, "ProductName", "ProductName", "ProdId", False, "ALL", "-- No Product Found --", False, False, True, False)
        Fill_FastConditionalCombo("M_StateDivMaster", "", CmbState, "StateName", "StateName", "StateCode", False, "ALL", "-- No State Found --", False, False, True, False)
        Obj_Cls.Combo_ActiveDeactive(CmbStatus, Me, False)
        Reset_Form()
    End Sub

    Private Sub FrmTaxMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then e.Handled = True
    End Sub

    Private Sub FrmTaxMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    ''' Back to a new record: boxes empty, the company's state, status Active and the button reading
    ''' "&amp;Save ", the caption the MDI's search turns into "&amp;Modify" when it loads a record.
    ''' </summary>
    Private Sub Reset_Form()
        For Each Ctl As Control In PnlBorder.Controls
            If TypeOf Ctl Is TextBox Then Ctl.Text = "" : Ctl.AccessibleDescription = ""
        Next
        CmbState.SelectedValue = CompStateCode
        CmbStatus.SelectedValue = "Y"
        BtnSave.Text = "&Save "
        CmbProduct.Focus()
    End Sub

    ''' <summary>
    ''' Updates the product's tax row of the chosen state, or inserts it when the product has none
    ''' there yet, and keeps Mstr_DS's copy (the product's row of that state, or its "Not
    ''' Registered" row) in step.
    ''' </summary>
    Private Sub Save_Record()
        If Trim(CmbProduct.SelectedValue) = "" Or Trim(CmbProduct.SelectedValue) = "-1" Then
            MsgBox("Please Select Product.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            CmbProduct.Focus()
            Exit Sub
        End If
        If Val(CmbState.SelectedValue) <= 0 Then
            MsgBox("Please Select State.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            CmbState.Focus()
            Exit Sub
        End If
        Dim IsNewRw As Boolean = True
        Try
            Dim Flds() As String = {"ProdCode", "StateCode", "VatTax", "CstTax", "STax", "WithCForm", "AValue", "Remarks", "ActiveStatus", "UserId", "GenerateBy"}
            Dim Vals() As Object = {Trim(CmbProduct.SelectedValue), CInt(Val(CmbState.SelectedValue)), Val(TxtVatTax.Text), Val(TxtCSTTax.Text), Val(TxtSTax.Text), Val(TxtWithCForm.Text), Val(TxtAValue.Text), Trim(TxtRemarks.Text), CmbStatus.SelectedValue, UserId, Trim(SoldBy)}
            Dim Cmd As New SqlCommand("SELECT COUNT(*) FROM M_TaxMaster WHERE ProdCode=@ProdCode AND StateCode=@StateCode", Cnn)
            For I As Integer = 0 To UBound(Flds)
                Cmd.Parameters.AddWithValue("@" & Flds(I), Vals(I))
            Next
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            IsNewRw = Val(Cmd.ExecuteScalar()) = 0
            If IsNewRw Then
                Cmd.CommandText = "INSERT INTO M_TaxMaster(ProdCode,StateCode,VatTax,CstTax,STax,WithCForm,AValue,Remarks,ActiveStatus,UserId,GenerateBy) VALUES(@ProdCode,@StateCode,@VatTax,@CstTax,@STax,@WithCForm,@AValue,@Remarks,@ActiveStatus,@UserId,@GenerateBy)"
            Else
                Cmd.CommandText = "UPDATE M_TaxMaster SET VatTax=@VatTax,CstTax=@CstTax,STax=@STax,WithCForm=@WithCForm,AValue=@AValue,Remarks=@Remarks,ActiveStatus=@ActiveStatus,UserId=@UserId WHERE ProdCode=@ProdCode AND StateCode=@StateCode"
            End If
            Cmd.ExecuteNonQuery()
            Upd_Ins_RcrdInMstr_DS(Join(Flds, ";") & ";ProdId;ProductName;StateName;Status;AStatus", Join(Vals, ";") & ";" & Vals(0) & ";" & CmbProduct.Text & ";" & CmbState.Text & ";Registered;" & CmbStatus.Text, False, "ProdId='" & Replace(Vals(0), "'", "''") & "' And (StateCode=" & Vals(1) & " Or Status='Not Registered')", Mstr_DS, Sv_TblNm)
            MsgBox(IIf(IsNewRw, Msg_Sv_Str, Msg_Mdf_Str), MsgBoxStyle.Information, IIf(IsNewRw, Msg_Sv_Captn, Msg_Mdf_Captn))
            Reset_Form()
        Catch ex As Exception
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & IIf(IsNewRw, Msg_Nt_Sv_Str, Msg_Nt_Mdf_Str), MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
