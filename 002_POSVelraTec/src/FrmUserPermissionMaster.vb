Imports System.Data.SqlClient

''' <summary>
''' Which items of the database menu (Inv_M_MenuMaster) a user may open: MasteRMenus gives a user
''' without admin rights only the items of his active Inv_M_UserPermissionMaster rows. The user is
''' chosen in the combo or through the MDI's search of users; Save stores his ticked items.
''' </summary>
Partial Public Class FrmUserPermissionMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The grid form's Tag packs the user table with its value and display fields as
    ''' "LOADCMB;table;UserId,UserName".
    ''' </summary>
    Dim Sv_TblNm As String = Tbl_UserMstr
    Dim Sv_DisFld As String = "UserName"
    Dim Sv_ValFld As String = "UserId"
    ''' <summary>
    ''' Flag stays 0 until the menus are loaded, so Load_Rights does nothing if it is called while
    ''' the user combo is being filled.
    ''' </summary>
    Dim Flag As Integer

    Private Sub FrmUserPermissionMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        Me.Tag = "LOADCMB;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        PnlBorder.Tag = " F5 - Reload The User's Permissions."
        ' A seller that is not head office sees only users whose BranchCode matches SoldBy, with
        ' single quotes doubled to keep the literal intact.
        Fill_FastConditionalCombo(Tbl_UserMstr, IIf(SoldByIsHO, "", "BranchCode='" & Replace(SoldBy, "'", "''") & "'"), CmbUser, "UserName", "UserName", "UserId", False, "ALL", "-- No User Found --", False, False, True, False)
        Load_Menus()
        ' Flag is set only after Load_Menus, so ticks are always applied to grid rows that already
        ' hold their MenuIds.
        Flag = 1
        Load_Rights()
    End Sub

    Private Sub FrmUserPermissionMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F5 Then Load_Rights()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Save_Record()
    End Sub

    Private Sub CmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUser.SelectedValueChanged
        Load_Rights()
    End Sub

    ''' <summary>
    ''' One line per active menu item: a tick in column 1, the MenuId kept in hidden column 2, then
    ''' its group and name.
    ''' </summary>
    Private Sub Load_Menus()
        Dim Ds As New DataSet, Rw As Integer = 0
        Dim Hdr() As String = {"S.No.", "Allow", "MenuId", "Menu Group", "Menu Name"}
        ' A width of 0 hides the MenuId column. Hdr and Wdth have five entries each, so the grid
        ' must have no more than five columns.
        Dim Wdth() As Integer = {40, 50, 0, 170, 280}
        For C As Integer = 0 To GridMenu.Cols - 1
            GridMenu.Cell(0, C).Text = Hdr(C)
            GridMenu.Column(C).Width = Wdth(C)
            ' Only column 1, the tick box, stays editable.
            GridMenu.Column(C).Locked = (C <> 1)
        Next
        GridMenu.Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox
        Try
            Sql = "SELECT MenuId,MenuGroup,MenuName FROM " & Tbl_MenuMstr & " WHERE ActiveStatus='Y' ORDER BY MenuGroup,SeqNo,MenuId"
            MyWs.RetrData(Ds, Tbl_MenuMstr, Sql, DsnName, UserName, Passw)
            ' Row 0 is the header, so 12 active items give 13 rows, with data in rows 1 to 12.
            GridMenu.Rows = Ds.Tables(Tbl_MenuMstr).Rows.Count + 1
            For Each Dr As DataRow In Ds.Tables(Tbl_MenuMstr).Rows
                Rw = Rw + 1
                GridMenu.Cell(Rw, 2).Text = Dr("MenuId")
                GridMenu.Cell(Rw, 3).Text = Dr("MenuGroup")
                GridMenu.Cell(Rw, 4).Text = Dr("MenuName")
            Next
        Catch ex As Exception
            MsgBox("LdMnu: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Ticks the items the chosen user has an active permission row for.</summary>
    Private Sub Load_Rights()
        If Flag < 1 Then Exit Sub
        Dim Allowed As New List(Of String)
        Try
            Dim Cmd As New SqlCommand("SELECT MenuId FROM " & Tbl_UserPermMstr & " WHERE UserId=@UserId AND ActiveStatus='Y'", Cnn)
            ' Val turns a missing or non-numeric selection into 0. No rows then match, so every
            ' box is cleared.
            Cmd.Parameters.AddWithValue("@UserId", CInt(Val(CmbUser.SelectedValue)))
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    Allowed.Add(CStr(Rdr(0)))
                End While
            End Using
        Catch ex As Exception
            MsgBox("LdRght: " & ex.Message)
        End Try
        ' If the query fails, Allowed stays empty and every tick is cleared.
        For R As Integer = 1 To GridMenu.Rows - 1
            ' MenuIds are compared as trimmed text against the reader's values.
            GridMenu.Cell(R, 1).Text = IIf(Allowed.Contains(Trim(GridMenu.Cell(R, 2).Text)), "1", "0")
        Next
        BtnSave.Text = "&Save "
    End Sub

    ''' <summary>Replaces the user's permission rows by one active row per ticked item, all or none.</summary>
    Private Sub Save_Record()
        ' Both 0 and a missing selection are refused here, before any database work.
        If Val(CmbUser.SelectedValue) <= 0 Then
            MsgBox("Please Select User.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
            CmbUser.Focus()
            Exit Sub
        End If
        Dim Trn As SqlTransaction = Nothing
        Try
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            ' The delete and all the inserts commit together. On any failure the rollback leaves
            ' the user's previous rows untouched.
            Trn = Cnn.BeginTransaction()
            ' Every row of the user is deleted, inactive ones included, so after saving only the
            ' ticked items remain, each active.
            Dim Cmd As New SqlCommand("DELETE FROM " & Tbl_UserPermMstr & " WHERE UserId=@UserId", Cnn, Trn)
            Cmd.Parameters.AddWithValue("@UserId", CInt(Val(CmbUser.SelectedValue)))
            ' @MenuId is added now so the same command can be reused for the inserts. The DELETE
            ' ignores it.
            Cmd.Parameters.AddWithValue("@MenuId", 0)
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "INSERT INTO " & Tbl_UserPermMstr & "(UserId,MenuId,ActiveStatus) VALUES(@UserId,@MenuId,'Y')"
            For R As Integer = 1 To GridMenu.Rows - 1
                ' A ticked box has the cell text "1". Example: ticks on rows 2 and 5 insert
                ' exactly those two MenuIds.
                If GridMenu.Cell(R, 1).Text = "1" Then
                    Cmd.Parameters("@MenuId").Value = CInt(Val(GridMenu.Cell(R, 2).Text))
                    Cmd.ExecuteNonQuery()
                End If
            Next
            Trn.Commit()
            MsgBox(Msg_Sv_Str, MsgBoxStyle.Information, Msg_Sv_Captn)
            ' The ticks are reloaded from the database, so the grid shows what was actually saved.
            Load_Rights()
        Catch ex As Exception
            If Trn IsNot Nothing Then Trn.Rollback()
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & Msg_Nt_Sv_Str, MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
