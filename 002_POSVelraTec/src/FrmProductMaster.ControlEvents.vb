' Handles the product master form's control events: choosing a product image, reloading the stored
' image once a saved product's code appears, enabling the kit choice from the issue-pin choice,
' tooltips, copying the barcode into the batch number, and pushing one PV value to every batch of
' the product. The form's mode is read from the save button's caption. "&Save " with its trailing
' space means a new product, and any other caption means a saved one, so handlers that touch
' stored data check that caption first. Update_PV builds an EXEC statement, sends it through
' MyWs.GetData, and reads the reply as "message;flag".
Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub LblImageUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageUpload.Click

        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.Filter = "*.jpg|*.JPG"
        OpenFileDialog1.ShowDialog()

        ' A cancelled dialog leaves FileName empty, so FlNm and the picture keep their earlier
        ' values.
        If OpenFileDialog1.FileName = "" Then Exit Sub

        ' FlNm keeps the chosen path as form state, while the picture box loads the file itself
        ' from the same path.
        FlNm = OpenFileDialog1.FileName

        PicProduct.ImageLocation = OpenFileDialog1.FileName
        PicProduct.BackgroundImageLayout = ImageLayout.None
    End Sub
    Private Sub TxtProdCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProdCode.TextChanged
        ' The image is loaded only for a saved product, never in new-product mode; the MDI's search
        ' fills the code before it turns the caption into "&Modify".
        If Trim(TxtProdCode.Text) <> "" And (BtnSave.Text <> "&Save " Or IsModify_ActiveForm) Then
            Try
                Get_Img()
            Catch ex As Exception
                MsgBox(ex.Message & " ImgFl", MsgBoxStyle.Exclamation, "Invalid")
            End Try
        End If
    End Sub
    Private Sub LnkViewImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkViewImage.Click
        Me.Cursor = Cursors.WaitCursor
        Get_Img()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub CmbIssuePin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbIssuePin.SelectedIndexChanged, CmbIssuePin.LostFocus
        If Flag = 1 Then
            ' The tag holds the trimmed, upper-cased choice, so "y " and "Y" both count as yes.
            LblIssuePin.Tag = Trim(UCase(CmbIssuePin.SelectedValue))
            If Trim(UCase(CmbIssuePin.SelectedValue)) = "Y" Then
                CmbKit.Enabled = True
            Else
                CmbKit.Enabled = False
                CmbKit.SelectedValue = "-3"
            End If
        End If
    End Sub
    Private Sub CmbKit_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKit.SelectedValueChanged
        ' The kit value is stored only for a saved product and only while
        ' LblKit.AccessibleDescription is empty. Val turns the "-3" set above into -3 and any
        ' non-numeric value into 0.
        If Flag >= 1 And BtnSave.Text <> "&Save " And LblKit.AccessibleDescription = "" Then
            LblKit.Tag = Val(CmbKit.SelectedValue)
        End If
    End Sub
    Private Sub CmbBarType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarType.SelectedIndexChanged
        ' sender.text is late-bound, so the tooltip shows the text of the bar type just chosen.
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub
    Private Sub TxtBarcode_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.MouseHover
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub
    Private Sub TxtBarcode_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.MouseLeave
        ToolTip1.SetToolTip(sender, "")
    End Sub
    Private Sub TxtBarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcode.TextChanged
        ' The batch number follows the barcode only while it is empty, and TextChanged fires on
        ' each keystroke. Typing "AB" first sets the batch to "A", and on "AB" the batch is no
        ' longer empty, so it stays "A".
        If Trim(TxtBatchNo.Text) = "" Then TxtBatchNo.Text = Trim(TxtBarcode.Text)
    End Sub
    ''' <summary>
    ''' Collects the names of non-label controls that sit directly inside each top-level Panel, in
    ''' collection order, and shows them in one message. Controls in nested containers are not
    ''' visited.
    ''' </summary>
    Private Sub Get_ControlCallingSequence()
        Dim Str As String
        Dim I As Integer = 0
        For Each Ctl As Control In Controls
            If TypeOf Ctl Is Panel Then
                For Each CT As Control In Ctl.Controls
                    If TypeOf CT Is Label Then
                    Else
                        Str = Str & CT.Name & ", "
                    End If
                Next
            End If
        Next
        MsgBox(Str)
    End Sub

    Private Sub Label32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label32.Click
    End Sub

    Private Sub CmbGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGST.MouseHover
        ToolTip1.SetToolTip(sender, "Goods And Service Tax")
    End Sub

    Private Sub LblUOM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblUOM.MouseHover, TxtUOM.MouseHover
        ToolTip1.SetToolTip(sender, "Unit Of Measurement")
    End Sub

    Private Sub LblHSNCode_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHSNCode.MouseHover, LblHSNCode.MouseHover
        ToolTip1.SetToolTip(sender, "Harmonized System of Nomenclature Code")
    End Sub

    Private Sub LblTaxCategory_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblTaxCategory.MouseHover
        ToolTip1.SetToolTip(sender, "Select Tax Catgeory: " & vbCrLf & "----------------------" _
                            & vbCrLf & "Integrated Goods And Service Tax" & vbCrLf & "State Goods And Service Tax" _
                            & vbCrLf & "Central Goods And Service Tax")
    End Sub

    Private Sub BtnUpdatePV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdatePV.Click
        ' Disabling the button keeps a second click from starting another update. It is enabled
        ' again afterwards, because Update_PV catches its own exceptions.
        sender.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Update_PV()
        sender.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Function Update_PV() As Boolean
        Dim Rslt As String
        Dim Sp() As String
        Try
            ' A blank or "0" code, or new-product mode, means there are no stored batches to
            ' update.
            If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdCode.Text) = "0" Or BtnSave.Text = "&Save " Then
                MsgBox("Product Detail Not Found/Product Not Registered Yet!!!", MsgBoxStyle.Critical, "Please Check!!!")
                TxtProdName.Focus()
                Exit Function
            End If
            If Trim(TxtPV.Text) = "" Then
                MsgBox("Please Enter PV!!!", MsgBoxStyle.Critical, "Blank!!!")
                TxtPV.Focus()
                Exit Function
            End If
            ' Val gives 0 both for "0" and for non-numeric text such as "abc", so both cases ask
            ' for confirmation.
            If Val(TxtPV.Text) = 0 Then
                If MsgBox("Are you Sure, Do you want to Update Zero PV against All Batches?.", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.No Then
                    TxtPV.Focus()
                    Exit Function
                End If
            End If
            ' Single quotes in the code are doubled, as SQL string literals require. PV and the
            ' user id pass through Val, so each is sent as a number.
            Sql = "EXEC Update_ProductBatchPV '" & Replace(Trim(TxtProdCode.Text), "'", "''") & "','" & Val(TxtPV.Text) & "'," & Val(UserId)

            Rslt = MyWs.GetData(Sql, DsnName, UserName, Passw)


            ' The first part of the reply is the message, and a second part of "T" means success.
            ' A reply with no ";" makes Sp(1) throw, and the catch then shows that exception's
            ' message.
            Sp = Rslt.ToString.Split(";")

            If Sp(1) = "T" Then
                MsgBox(Sp(0), MsgBoxStyle.Information, "Updated!!")
                Reset_Form()
            Else
                MsgBox(Sp(0), MsgBoxStyle.Critical, "Error!!")
                TxtPV.SelectAll()
                TxtPV.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
