Partial Public Class FrmBarcodeMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The bound table brings its column names as headers; they are set in bold and the columns
    ''' fitted to their contents.
    ''' </summary>
    Private Sub Load_GridProperties()
        Set_GridHeaderFormetting(GridData, True)
    End Sub

    ''' <summary>
    ''' Back to entering barcodes: Save caption, no product typed, upload options off; with
    ''' Clear_GridData the grid is bound to the blank barcode table again.
    ''' </summary>
    Private Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False)
        BtnSave.Text = "&Save "
        TxtProdName.Text = ""
        ChkUploadProduct.Checked = False
        ChkUploadBatch.Checked = False
        If Clear_GridData = True Then GridData.DataSource = Mstr_DS.Tables(TblNm_Blank)
    End Sub

    ''' <summary>
    ''' Looks for product codes (column 1) that occur more than once in the upload grid. With none
    ''' it returns True; otherwise it lists them and, if the user still wants to upload, drops the
    ''' repeated rows and returns True.
    ''' </summary>
    Private Function Check_DupliCate_UploadProduct() As Boolean
        Dim Hstb As New Hashtable, Dupl As New List(Of Integer)
        Dim HKey As String, SI As Integer
        Dim Msg As String = " List : " & vbNewLine
        For SI = 1 To GridData.Rows - 1
            HKey = Trim(GridData.Cell(SI, 1).Text)
            If HKey <> "" Then
                If Hstb.Contains(HKey) = True Then
                    Dupl.Add(SI)
                    Msg = Msg & HKey & vbNewLine
                Else
                    Hstb.Add(HKey, String.Empty)
                End If
            End If
        Next
        If Dupl.Count = 0 Then Return True
        If MessageBox.Show("Found Duplicate Product Code. Do you want to Upload remaining Product(s) ?" & vbNewLine & Msg, "Duplicate!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return False
        For SI = Dupl.Count - 1 To 0 Step -1
            GridData.Row(Dupl(SI)).Delete()
        Next
        Return True
    End Function

End Class
