' Event handlers for the party master form. They open linked master forms behind a wait indicator
' and fill the parent-party combo from the chosen state and group. They also look up ID numbers
' into their form-number fields and keep the GST controls in step. Flag gates several handlers:
' the combo refill needs Flag of at least 1, and the GST type and GSTIN-party handlers need Flag
' equal to 1. GST enabling cascades: registration type sets GSTIN, GSTIN sets the date checkbox,
' and the checkbox sets the date picker.
#Region "imports"
Option Explicit On
Imports BL = POS_VelraTec.ModuleFun
#End Region

Partial Public Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Decleration"
#End Region

    ''' <summary>
    ''' Shows the MDI wait panel, a sunken border and a wait cursor while Open_Form runs, then
    ''' restores all three. sender is late-bound, so it must expose BorderStyle. LblAddNew2 follows
    ''' the same pattern.
    ''' </summary>
    Private Sub LblAddNew1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAddNew1.Click
        FrmMDINew.PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        Open_Form(FrmCityMaster)
        FrmMDINew.PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub LblAddNew2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAddNew2.Click
        FrmMDINew.PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        Open_Form(FrmBankMaster)
        FrmMDINew.PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Also runs on GotFocus, so the tooltip shows the full party name even before the selection
    ''' changes.
    ''' </summary>
    Private Sub CmbParentParty_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbParentParty.GotFocus, CmbParentParty.SelectedValueChanged
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub

    Private Sub BtnSave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.TextChanged

    End Sub

    ''' <summary>
    ''' Only party code "WR" may keep the GrpId_HO group. Any other code gets a message, the group
    ''' reset to index 1 and False, which stops the parent-party refill.
    ''' </summary>
    Private Function Check_IsDuplicateWRGroup() As Boolean
        If Val(CmbGroup.SelectedValue) = GrpId_HO Then
            If Trim(TxtCode.Text) <> Trim("WR") Then
                MsgBox("Head Office Already Registered, Please Select Another Group.", MsgBoxStyle.Information, "Select Another Group!!!")
                CmbGroup.SelectedIndex = 1
                CmbGroup.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub Fill_ParentPartyCombo()
        Dim StrCondition As String
        Dim AllGrpIdStr As String
        ' Skips the refill while Flag is below 1.
        If Flag < 1 Then Exit Sub

        If Not Check_IsDuplicateWRGroup() = True Then Exit Sub

        AllGrpIdStr = Get_GroupIdString(CShort(Val(CmbGroup.SelectedValue)), "<", "")
        StrCondition = "StateCode=" & Val(CmbState.SelectedValue)
        If Trim(AllGrpIdStr) <> "" Then StrCondition = StrCondition & " And GroupId In(" & AllGrpIdStr & ")"
        ' With state 5 and group ids "3,4", the condition reads StateCode=5 And GroupId In(3,4) OR
        ' PartyCode='WR' OR GroupId='n'. SQL evaluates And before OR, so the "WR" party and
        ' GrpId_MotherDepot rows are listed whatever the state.
        StrCondition = StrCondition & " OR PartyCode='" & Trim("WR") & "' OR GroupId='" & Val(GrpId_MotherDepot) & "'"
        Fill_FastConditionalCombo("M_LedgerMaster", StrCondition, CmbParentParty, "PartyName", "PartyName", "PartyCode", False, "ALL", "-- No Party Found --", False, False, True, False)
    End Sub

    Private Sub CmbGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.Leave
    End Sub

    ''' <summary>
    ''' The refill is tied to LostFocus, since the Leave handler is empty.
    ''' </summary>
    Private Sub CmbGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.LostFocus
        Fill_ParentPartyCombo()
    End Sub

    Function Get_GroupLevel(ByVal GroupId As Short) As String
        Return Get_FastSingleData("M_GroupMaster", "GroupId='" & Val(GroupId) & "'", "", "GLevel", "0")
    End Function

    ''' <summary>
    ''' Copies the code into TxtUserPartyCode only while that box is hidden. Code "WR" pins the
    ''' group to GrpId_HO and locks the combo, which keeps Check_IsDuplicateWRGroup satisfied.
    ''' </summary>
    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
        If TxtUserPartyCode.Visible = False Then TxtUserPartyCode.Text = TxtCode.Text
        If Trim(TxtCode.Text) = "WR" Then
            CmbGroup.SelectedValue = Val(GrpId_HO)
            CmbGroup.Enabled = False
        Else
            CmbGroup.Enabled = True
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        For_Checking_ControlCallingSeq()
    End Sub

    ''' <summary>
    ''' Builds one message listing each PnlBorder control's name and TabIndex, in collection order.
    ''' </summary>
    Private Sub For_Checking_ControlCallingSeq()
        Dim c As Control
        Dim StrOutput As String = ""
        For Each c In PnlBorder.Controls
            StrOutput = StrOutput & ": " & c.Name & ", TabIndx: " & c.TabIndex & ", "
        Next c
        MsgBox(StrOutput)
    End Sub


    Private Sub TxtIdNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdNo.LostFocus
        Check_N_Get_PartyIDDetail(sender)
    End Sub

    Private Sub TxtOwnIdNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOwnIdNo.LostFocus
        Check_N_Get_PartyIDDetail(sender)
    End Sub

    ''' <summary>
    ''' Get_MemberName returns a semicolon-delimited record, and field 9 goes into the matching
    ''' form-number box. A nonzero value keeps the entry. A zero value shows "Invalid ID No." and
    ''' then falls through. A zero value or an empty result zeroes the form number, clears the ID
    ''' box and refocuses it.
    ''' </summary>
    Private Sub Check_N_Get_PartyIDDetail(ByRef IdNo As Object)
        If Trim(IdNo.text) <> "" Then
            Dim PartyDetail As String
            Dim GetIdNo As Integer = 0
            Dim PartyDet() As String

            PartyDetail = Get_MemberName(Trim(IdNo.text), True, False, "Id Not Found!!!")
            If PartyDetail <> "" Then
                PartyDet = PartyDetail.Split(";")
                ' Expects at least ten fields; "a;b;c;d;e;f;g;h;i;0" gives 0, which leads to the
                ' invalid-ID path.
                GetIdNo = PartyDet(9)
                If IdNo.name = "TxtIdNo" Then
                    TxtIDsFormNo.Text = Val(GetIdNo)
                Else
                    TxtOwnIDsFormNo.Text = Val(GetIdNo)
                End If
                If Val(GetIdNo) <> 0 Then Exit Sub
                MsgBox("Invalid ID No.", MsgBoxStyle.Critical, "Invalid!!!")
            End If
            If IdNo.name = "TxtIdNo" Then
                TxtIDsFormNo.Text = 0
            Else
                TxtOwnIDsFormNo.Text = 0
            End If
            IdNo.text = ""
            IdNo.focus()
        End If
    End Sub

    ''' <summary>
    ''' Only acts when Flag is 1. Type "U" blanks and disables GSTIN; any other type restores the
    ''' text kept in AccessibleDescription and re-enables it.
    ''' </summary>
    Private Sub CmbGSTRegType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGSTRegType.SelectedIndexChanged
        If Flag = 1 Then
            If CmbGSTRegType.SelectedValue = "U" Then
                TxtGSTIN.Text = ""
                TxtGSTIN.Enabled = False
            Else
                TxtGSTIN.Text = TxtGSTIN.AccessibleDescription
                TxtGSTIN.Enabled = True
                TxtGSTIN.Focus()
            End If
        End If
    End Sub

    Private Sub TxtGSTIN_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGSTIN.MouseHover, TxtGSTIN.MouseHover
        ToolTip1.SetToolTip(sender, "Goods and Service Taxpayer Identification Number")
    End Sub

    Private Sub LblGSTRegType_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGSTRegType.MouseHover
        ToolTip1.SetToolTip(sender, "Goods and Service Tax Registration Type")
    End Sub

    Private Sub CmbGSTINParty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGSTINParty.SelectedIndexChanged
        If Flag = 1 Then ToolTip1.SetToolTip(sender, sender.text)
    End Sub

    Private Sub ChkBxGSTRegDt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxGSTRegDt.CheckedChanged
        If ChkBxGSTRegDt.Checked = True Then
            DTPGSTRegDt.Enabled = True
            DTPGSTRegDt.Focus()
        Else
            DTPGSTRegDt.Enabled = False
        End If
    End Sub

    Private Sub DTPGSTRegDt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPGSTRegDt.ValueChanged
        ' 2000-01-01 stands for no date, so the box is unchecked; any other date checks it.
        If Format(DTPGSTRegDt.Value, "yyyy-MM-dd") = "2000-01-01" Then
            ChkBxGSTRegDt.Checked = False
        Else
            ChkBxGSTRegDt.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Disabling GSTIN disables the date checkbox, which triggers the next handler in the cascade.
    ''' </summary>
    Private Sub TxtGSTIN_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGSTIN.EnabledChanged
        ChkBxGSTRegDt.Enabled = TxtGSTIN.Enabled
    End Sub

    Private Sub ChkBxGSTRegDt_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxGSTRegDt.EnabledChanged
        If ChkBxGSTRegDt.Checked = True Then DTPGSTRegDt.Enabled = ChkBxGSTRegDt.Enabled
        ' Unchecking a disabled box fires CheckedChanged, which disables the date picker even if
        ' it was unchecked.
        If ChkBxGSTRegDt.Enabled = False Then ChkBxGSTRegDt.Checked = False
    End Sub
End Class
