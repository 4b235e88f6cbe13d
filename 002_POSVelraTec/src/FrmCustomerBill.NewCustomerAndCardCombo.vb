' Partial form code that builds the SQL for registering a new customer, proposes the next customer
' ID, and keeps the card-payment checkbox in step with the card-type combo. Generate_CustCode
' fills TxtCustCode, which Insert_NewCustomerDtl then reads, so the code must be generated before
' the insert text is built. The card-combo handlers act only while Flag = 1.
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Function Insert_NewCustomerDtl() As String
        Dim InvStr As String = ""
        ' The leading " ;" lets this INSERT be appended after another statement in one batch
        ' string.
        Insert_NewCustomerDtl = " ;INSERT INTO M_CustomerMaster(CustID,CustCode,CustName,RegBy,RegBillNo,NewCustID,SponserID,SponserName,ContactNo,UserId,CustAddress,CustStateCode) "
        ' Text values are escaped by doubling single quotes; TxtCustCode supplies CustID, CustCode
        ' and NewCustID alike.
        Insert_NewCustomerDtl = Insert_NewCustomerDtl & "SELECT '" & Replace(Trim(TxtCustCode.Text), "'", "''") & "','" & Replace(Trim(TxtCustCode.Text), "'", "''") & "','" & Replace(Trim(TxtPartyName.Text), "'", "''") & "','" & Replace(Trim(SoldBy), "'", "''") & "',"
        ' The state code goes in unquoted through Val, so non-numeric text such as "MH" becomes 0.
        Insert_NewCustomerDtl = Insert_NewCustomerDtl & "'" & Replace(Trim(InvStr), "'", "''") & "','" & Replace(Trim(TxtCustCode.Text), "'", "''") & "','" & Replace(Trim(TxtRefIDNo.Text), "'", "''") & "','" & Replace(Trim(TxtRefName.Text), "'", "''") & "','" & Replace(Trim(TxtContactNo.Text), "'", "''") & "','" & Val(ModuleFun.UserId) & "','" & Replace(Trim(TxtAddress.Text), "'", "''") & "'," & Val(TxtPartyStateCode.Text) & ""

    End Function
    Private Function Generate_CustCode() As String
        Dim ds As New DataSet
        Dim StrSql As String
        If Me.CmbType.SelectedIndex = 0 Then
            ' Runs only for the first CmbType entry; an empty table gives 100001, while a highest
            ' CustID of 100045 gives 100046.
            StrSql = "Select Case When Max(CustID) is Null then 100001 else Max(CustID)+1 end as CustID From M_CustomerMaster"
            MyWs.RetrData(ds, "LoadCustCode", StrSql, DsnName, UserName, Passw)
            If ds.Tables("LoadCustCode").Rows.Count > 0 Then
                Me.TxtCustCode.Text = ds.Tables("LoadCustCode").Rows(0).Item(0)
            End If
        End If
    End Function


    Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter moves focus on, which raises LostFocus and refreshes the card
            ' checkbox.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub CmbCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        If Flag = 1 Then
            ' "cc " becomes "CC", giving Tag "Cr. Card" and text "By Card (CC)"; any other code
            ' leaves Tag unchanged but still updates the text.
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            ElseIf Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                ChkBxDrCrCard.Tag = "Dr. Card"
            End If
            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" & Trim(UCase(CmbCard.SelectedValue)) & ")"
        End If
    End Sub

    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        If Flag = 1 Then
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub

    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub
End Class
