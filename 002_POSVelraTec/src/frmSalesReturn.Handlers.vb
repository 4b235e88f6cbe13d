Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Form"

    ''' <summary>
    ''' Load fills the grid and both combos before calling Set_PartyType, so that call sees the
    ''' filled party type list.
    ''' </summary>
    Private Sub frmSalesReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see keys before the focused control.
        Me.KeyPreview = True
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' The grid takes the MDI width less a margin of 10.
        DtInward.Width = MDI_Width - 10
        ' The bill date starts from ServerDate, not the local clock.
        dtpBillDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        ' Checking RbNew raises its CheckedChanged handler, so IsModify starts as False.
        RbNew.Checked = True
        LoadGridProperty()
        ' The combos are fed by inline UNION queries, so party type always offers PARTY (P) and
        ' DISTRIBUTOR (D), and the reason list offers three fixed reasons whose text equals their
        ' value.
        Fill_ConditionalCombo("Select 'PARTY' as DisFld,'P' as ValFld UNION ALL Select 'DISTRIBUTOR' as DisFld,'D' as ValFld", "DisFld", "ValFld", "LoadPartyType", CmbPartyType, False, "", "", "-- No Type Found --", "", "", "")
        Fill_ConditionalCombo("Select 'DAMAGED' as DisFld,'DAMAGED' as ValFld UNION ALL Select 'EXPIRED' as DisFld,'EXPIRED' as ValFld UNION ALL Select 'WRONG PRODUCT' as DisFld,'WRONG PRODUCT' as ValFld", "DisFld", "ValFld", "LoadReason", CmbReason, False, "", "", "-- No Reason Found --", "", "", "")
        Set_PartyType()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled while validation and saving run, so a second click cannot
        ' start another save. It is enabled again whether or not validation passed.
        BtnSave.Enabled = False
        If Check_IsValidateForSave() = True Then Save_Record()
        BtnSave.Enabled = True
    End Sub

    Private Sub TxtInvNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvNo.LostFocus
        ' The bill is reloaded every time the invoice box loses focus, even when its text has not
        ' changed.
        Get_BillDetail(TxtInvNo.Text)
    End Sub

    Private Sub CmbPartyType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPartyType.LostFocus, CmbPartyType.SelectedIndexChanged
        Set_PartyType()
    End Sub

    Private Sub frmSalesReturn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Because KeyPreview is on, Escape from any control reaches this handler, and choosing
        ' Cancel keeps the form open.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window! Are you sure? ", vbOKCancel) = vbOK Then Me.Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' New or Modify: IsModify tells the rest of the form which one is chosen.
    ''' </summary>
    Private Sub RbNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbNew.CheckedChanged, RbNew.Click, RbModify.CheckedChanged, RbModify.Click
        IsModify = RbModify.Checked
    End Sub

    Private Sub CmbOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOrder.KeyDown, CmbPartyType.KeyDown, CmbReason.KeyDown, cmbParty.KeyDown, dtpBillDate.KeyDown
        ' Enter on these controls moves on as Tab would.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Cell(1, 1) exists only once the grid has a data row.
            If DtInward.Rows = 1 Then DtInward.Rows += 1
            ' The grid must have focus before its first data cell can take focus.
            DtInward.Focus()
            DtInward.Cell(1, 1).SetFocus()
        End If
    End Sub

#End Region

#Region "Party"

    Private Sub cmbParty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.SelectedIndexChanged
        ' Appending "" turns a Nothing SelectedValue into an empty code.
        txtPartyCode.Text = cmbParty.SelectedValue & ""
    End Sub

    Private Sub cmbParty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.LostFocus
        txtPartyCode.Text = cmbParty.SelectedValue & ""
        If Trim(txtPartyCode.Text) <> "" Then
            Call Get_PartyDetail(Trim(txtPartyCode.Text))
            ' Val makes a missing or non-numeric state code show as 0.
            TxtPartyStateCode.Text = Val(Get_PartyDetail_StateCode)
        End If
    End Sub

    ''' <summary>
    ''' The ID No. is looked up as a member: name, state and form number.
    ''' </summary>
    Private Sub TxtIDNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDNo.LostFocus
        ' A blank ID skips the lookup and leaves the earlier member fields as they were.
        If Trim(TxtIDNo.Text) = "" Then Exit Sub
        ' The kit and status are cleared first, so a failed lookup leaves them empty.
        MemKitId_ = "" : MemActiveStatus_ = ""
        Dim OutData As String = Get_MemberName(Trim(TxtIDNo.Text), True, False, "Id Not Found!!!")
        If Trim(OutData) <> "" Then
            ' The reply is semicolon-separated and must hold at least ten fields, since fields 0
            ' and 6 to 9 are read.
            Dim Arr() As String = OutData.Split(";")
            TxtName.Text = Arr(0)
            MemKitId_ = Arr(6)
            MemActiveStatus_ = Arr(7)
            TxtPartyStateCode.Text = Arr(8)
            TxtFormNo.Text = Arr(9)
            txtPartyCode.Text = Trim(TxtIDNo.Text)
        Else
            ' When the member is not found, the ID and its shown fields are cleared, but
            ' txtPartyCode keeps its old value.
            TxtIDNo.Text = "" : TxtName.Text = "" : TxtPartyStateCode.Text = "" : TxtFormNo.Text = ""
        End If
    End Sub

#End Region

#Region "Grid"

    Private Sub DtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles DtInward.RowColChange
        ' The grid handlers read rw and cl, so they are kept current here.
        rw = e.Row : cl = e.Col
    End Sub

    Private Sub DtInward_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles DtInward.CellChange
        rw = e.Row : cl = e.Col
        ' Only edits in the quantity column recalculate the amount.
        If cl = ClmNoQty_ Then CalculateAmount()
    End Sub

    Private Sub DtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtInward.GotFocus
        ' Row 0 is the header, so a data row is added the first time the grid gets focus while it
        ' is empty.
        If DtInward.Rows = 1 Then DtInward.Rows = 2
    End Sub

    Private Sub DtInward_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DtInward.KeyPress
        ' The product name column is filled by the form, not typed.
        If cl = ClmNoProdNm_ Then e.KeyChar = Chr(0)
    End Sub

    Private Sub DtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtInward.KeyDown
        ' e.Modifiers must equal Keys.Control exactly, so Ctrl+Shift+Delete does nothing. The
        ' header row 0 cannot be deleted.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control And DtInward.ActiveCell.Row > 0 Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then DtInward.Row(DtInward.ActiveCell.Row).Delete()
        End If
    End Sub

#End Region

End Class
