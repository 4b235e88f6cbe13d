' Handles keyboard and click shortcuts for the product master form and fills in new codes.
' Clicking the form or its border panel sends focus back to the product name. Key presses drive
' navigation, a confirmed close, a reset, and opening the category and subcategory forms.
' Get_MaxCode generates a product code and a barcode ID from their tables unless the save button
' reads "&Modify".
Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Const Sv_TblNm As String = "M_ProductMaster"
    Private Const Sv_TblNm_3 As String = "M_BarcodeMaster"
    Private Const Sv_ValFld_3 As String = "ProductCode"
    Private Const Sv_ValFld_4 As String = "BID"

    Private Sub FrmProductMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, PnlBorder.Click
        TxtProdName.SelectAll()
        TxtProdName.Focus()
    End Sub
    Private Sub FrmProductMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so data entry moves on to the next control in tab order.
            SendKeys.Send("{Tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            Dim Ans As Boolean
            ' Only a Yes answer closes the form; any other answer returns focus to the product
            ' name.
            Ans = MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!") = vbYes
            If Ans = True Then
                Me.Close()
            Else
                TxtProdName.SelectAll()
                TxtProdName.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Reset_Form()
        End If
        If e.KeyCode = Keys.F6 Then
            ' The wait panel, sunken label border and wait cursor are shown before Open_Form is
            ' called and set back once it returns.
            FrmMDINew.PnlPleaseWt.Visible = True
            Me.LblAddNew.BorderStyle = BorderStyle.Fixed3D
            Me.Cursor = Cursors.WaitCursor
            ModuleFun.Open_Form(FrmCategoryMaster)
            FrmMDINew.PnlPleaseWt.Visible = False
            Me.LblAddNew.BorderStyle = BorderStyle.None
            Me.Cursor = Cursors.Default
        End If
        If e.KeyCode = Keys.F7 Then
            FrmMDINew.PnlPleaseWt.Visible = True
            Me.LblAddNew.BorderStyle = BorderStyle.Fixed3D
            Me.Cursor = Cursors.WaitCursor
            ModuleFun.Open_Form(FrmSubCategoryMaster)
            FrmMDINew.PnlPleaseWt.Visible = False
            Me.LblAddNew.BorderStyle = BorderStyle.None
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    Private Function Get_MaxCode() As Integer
        ' When the save button reads "&Modify", no codes are generated and the codes already shown
        ' are kept.
        If Me.BtnSave.Text <> "&Modify" Then
            ' The next product code comes from ProductCode in M_ProductMaster, with 1001 passed as
            ' the starting value; the user code copies it.
            Me.TxtProdCode.Text = ModuleFun.GenerateMaxCode(Sv_TblNm, Sv_ValFld_3, 1001, "", "", False, "", "", "", "", "", "", "", "")
            Me.TxtUserProdCode.Text = Me.TxtProdCode.Text
            ' The barcode ID comes from BID in M_BarcodeMaster, with 1 passed as the starting
            ' value, and goes through Val before being shown.
            MaxBId_ = ModuleFun.GenerateMaxCode(Sv_TblNm_3, Sv_ValFld_4, 1, "", "", False, "", "", "", "", "", "", "", "")
            Me.TxtBID.Text = Val(MaxBId_)
        End If
    End Function
End Class
