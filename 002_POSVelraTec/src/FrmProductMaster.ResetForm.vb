Imports System.Data.SqlClient

Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Back to a new product: Save caption, every text box on PnlBorder emptied, no picture chosen.
    ''' </summary>
    Public Sub Reset_Form()
        Dim ctl As Control
        BtnSave.Text = "&Save "
        For Each ctl In PnlBorder.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = "" : ctl.AccessibleDescription = ""
        Next
        PicProduct.Image = Nothing
        FlNm = ""
        TxtProdName.Focus()
    End Sub

    Private Sub Set_Contorl_Captions()
        LblBV.Text = "B.V."
        LblCV.Text = "C.V."
        LblPV.Text = "P.V."
        LblRP.Text = "R.P."
    End Sub

    ''' <summary>
    ''' Shows the picture saved in M_ProductMaster.ProdImg for the product in TxtProdCode; a product
    ''' without one shows none.
    ''' </summary>
    Private Sub Get_Img()
        Dim Cmd As New SqlCommand("SELECT ProdImg FROM M_ProductMaster WHERE ProdId=@ProdId", Cnn)
        Cmd.Parameters.AddWithValue("@ProdId", Trim(TxtProdCode.Text))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        Dim ImgData As Object = Cmd.ExecuteScalar()
        PicProduct.Image = Nothing
        If TypeOf ImgData Is Byte() AndAlso CType(ImgData, Byte()).Length > 0 Then
            PicProduct.Image = Image.FromStream(New IO.MemoryStream(CType(ImgData, Byte())))
        End If
    End Sub

    ''' <summary>
    ''' A new product takes the next barcode number of M_BarcodeMaster (BCode, from 1000001) in
    ''' TxtBCode and, with Set_Barcode and no barcode typed, the barcode "BRC" and that number. A
    ''' product being modified keeps its own.
    ''' </summary>
    Private Sub Get_MaxBarCode(ByVal Set_Barcode As Boolean)
        If Me.BtnSave.Text <> "&Modify" Then
            BCode_ = ModuleFun.GenerateMaxCode(Sv_TblNm_3, "BCode", 1000001, "", "", False, "", "", "", "", "", "", "", "")
            TxtBCode.Text = BCode_
            If Set_Barcode = True And Trim(TxtBarcode.Text) = "" Then TxtBarcode.Text = Trim("BRC") & BCode_
        End If
    End Sub

    ''' <summary>
    ''' Next stock journal of this session in TrnStockJV: JNo_ and its voucher number JVNo_
    ''' (SoldBy/JV/year prefix and number).
    ''' </summary>
    Private Sub Get_MaxStckJV()
        JNo_ = ModuleFun.GenerateMaxCode(Sv_TblNm_4, "JNo", Initial_JVNo, "FSessId", Val(FSessId), False, "", "", "", "", "", "", "", "")
        JVNo_ = Trim(SoldBy) & "/JV/" & Trim(Disp_FYPrefix) & JNo_
    End Sub

    ''' <summary>
    ''' Refills the MDI's search list with the products, as the MDI lists them.
    ''' </summary>
    Private Sub Reload_DataOnSearchingGrid()
        FrmMDINew.GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, Sv_TblNm, Sv_ValFld & ">'0'", Sv_DisFld, False, "")
        FrmMDINew.Load_GridProperty()
    End Sub

End Class
