Imports System.Data.SqlClient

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

    ''' <summary>
    ''' The loaded product's barcode rows written back. A row whose cells differ from their copies
    ''' 22 columns to the right is updated in M_BarcodeMaster (found by its product and its loaded
    ''' barcode and batch) and its batch in M_BatchMaster; a row added with Add (nothing loaded) is
    ''' inserted as a new batch/barcode of the product under the next BID and, when none is typed,
    ''' the next barcode number and its "BRC" barcode, as the product master gives them. Mstr_DS,
    ''' which the MDI's search reads, follows.
    ''' </summary>
    Private Sub Save_BarcodeData()
        Dim IsNewRw As Boolean, IsChngd As Boolean, Sno As Integer = 0, Flds As String = "", Vals As String = "", Cond As String, C As Integer
        Try
            For SI As Integer = 1 To GridData.Rows - 1
                IsNewRw = Trim(GridData.Cell(SI, GrdClm_Barcode + GrdClm_Org).Text & GridData.Cell(SI, GrdClm_BatchNo + GrdClm_Org).Text) = ""
                IsChngd = False
                For C = 2 To GrdClm_RP
                    If Trim(GridData.Cell(SI, C).Text) <> Trim(GridData.Cell(SI, C + GrdClm_Org).Text) Then IsChngd = True
                Next
                If Trim(GridData.Cell(SI, 2).Text) = "" Or IsChngd = False Then Continue For
                If IsNewRw Then
                    GridData.Cell(SI, GrdClm_BID).Text = GenerateMaxCode(Tbl_BarcodeMstr, "BID", 1)
                    If Trim(GridData.Cell(SI, GrdClm_BCode).Text) = "" Then GridData.Cell(SI, GrdClm_BCode).Text = GenerateMaxCode(Tbl_BarcodeMstr, "BCode", 1000001)
                    If Trim(GridData.Cell(SI, GrdClm_Barcode).Text) = "" Then GridData.Cell(SI, GrdClm_Barcode).Text = "BRC" & Trim(GridData.Cell(SI, GrdClm_BCode).Text)
                    Sql = "INSERT INTO M_BarcodeMaster(BId,GenerateBy,GenerateDate,SupplierCode,ProdId,BatchNo,BType,BarcodeType,BCode,Barcode,IsExpired,MfgDate,ExpDate,PRate,MRP,DP,DP1,Remarks,ActiveStatus,UserId,Val1,Val2,CV,RP) " & _
                          "VALUES(@BID,@GenerateBy,GETDATE(),'0',@ProdId,@BatchNo,@BType,@BarcodeType,@BCode,@Barcode,@IsExpired,@MfgDate,@ExpDate,@PRate,@MRP,@DP,@DP1,@Remarks,@ActiveStatus,@UserId,@BV,@PV,@CV,@RP);" & _
                          "INSERT INTO M_BatchMaster(BatchNo,ProdId) VALUES(@BatchNo,@ProdId)"
                Else
                    Sql = "UPDATE M_BarcodeMaster SET BatchNo=@BatchNo,BType=@BType,BarcodeType=@BarcodeType,BCode=@BCode,Barcode=@Barcode,IsExpired=@IsExpired,MfgDate=@MfgDate,ExpDate=@ExpDate,PRate=@PRate,MRP=@MRP,DP=@DP,DP1=@DP1," & _
                          "Remarks=@Remarks,ActiveStatus=@ActiveStatus,UserId=@UserId,Val1=@BV,Val2=@PV,CV=@CV,RP=@RP WHERE ProdId=@ProdId AND Barcode=@OrgBarcode AND BatchNo=@OrgBatchNo;" & _
                          "UPDATE M_BatchMaster SET BatchNo=@BatchNo WHERE ProdId=@ProdId AND BatchNo=@OrgBatchNo"
                End If
                ' Each column goes in under its header's name, to the command and to Mstr_DS alike (there
                ' without a typed ";", which separates the values).
                Dim Cmd As New SqlCommand(Sql, Cnn)
                For C = 2 To GrdClm_RP
                    Cmd.Parameters.AddWithValue("@" & GridData.Cell(0, C).Text, If(Trim(GridData.Cell(SI, C).Text) = "", DBNull.Value, Trim(GridData.Cell(SI, C).Text)))
                    Flds = IIf(C = 2, "", Flds & ";") & GridData.Cell(0, C).Text
                    Vals = IIf(C = 2, "", Vals & ";") & Replace(Trim(GridData.Cell(SI, C).Text), ";", "")
                Next
                Cmd.Parameters.AddWithValue("@GenerateBy", Trim(SoldBy))
                Cmd.Parameters.AddWithValue("@UserId", Val(UserId))
                Cmd.Parameters.AddWithValue("@OrgBarcode", Trim(GridData.Cell(SI, GrdClm_Barcode + GrdClm_Org).Text))
                Cmd.Parameters.AddWithValue("@OrgBatchNo", Trim(GridData.Cell(SI, GrdClm_BatchNo + GrdClm_Org).Text))
                If Cnn.State <> ConnectionState.Open Then Cnn.Open()
                Cmd.ExecuteNonQuery()
                Cond = "ProdId='" & Replace(Trim(GridData.Cell(SI, 2).Text), "'", "''") & "' And Barcode='" & Replace(Trim(GridData.Cell(SI, GrdClm_Barcode + GrdClm_Org).Text), "'", "''") & _
                       "' And BatchNo='" & Replace(Trim(GridData.Cell(SI, GrdClm_BatchNo + GrdClm_Org).Text), "'", "''") & "'"
                Upd_Ins_RcrdInMstr_DS(Flds, Vals, IsNewRw, Cond, Mstr_DS, Tbl_BarcodeMstr)
                Sno += 1
            Next
            If Sno = 0 Then
                MsgBox("No Detail Found.", MsgBoxStyle.Exclamation, "Blank!!!")
                Exit Sub
            End If
            MsgBox(Msg_Mdf_Str, MsgBoxStyle.Information, Msg_Mdf_Captn)
            Call Reset_Form(True)
        Catch ex As Exception
            MsgBox("SvRcrd: " & ex.Message & vbNewLine & Msg_Nt_Mdf_Str, MsgBoxStyle.Critical, Msg_Err_Captn)
        End Try
    End Sub

End Class
