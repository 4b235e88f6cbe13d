Imports System.Data.SqlClient
Imports System.IO


Partial Public Class FrmProductMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Saves a new product when the Save button reads "&amp;Save " and changes an existing one when
    ''' it reads "&amp;Modify". It builds ';'-separated name and value lists for the product, tax
    ''' and barcode tables and updates the tax and barcode rows in Mstr_DS. It then sends one SQL
    ''' batch for the barcode row and any opening stock, and writes history when modifying. Finally
    ''' it saves the product and tax rows through Save_Data_WebSrvc and uploads the image. Every
    ''' failure lands at Err_Lab.
    ''' </summary>
    Private Sub Save_Modify_Record()
        Dim Bch, ProdCd_Whr_1, ProdCd_Whr_2, Blk_Photo, ProdCdStr As String, Def_Rate, Tax_Per, T_Def_Rate As Double
        Dim IsMJV_Bool As Boolean, JvTp, Msg_Txt, El_Str, ChngeFldWthStr_2, ChangeFldWthVal_2 As String
        Dim Cmd_Img_Up As String
        Dim Img_Up_CC As System.Data.SqlClient.SqlCommand, FlInf_L1_Img As System.IO.FileInfo, ByteDataImg_L1() As Byte, FlSm_L1_Img As System.IO.Stream
        Dim Dr_Dp As DataRow = Nothing, Ky_Cd As Short
        Def_Rate = 0.0
        Blk_Photo = "N"
        IsMJV_Bool = False
        ' Single quotes are doubled so the code can sit inside the quoted filter. Product rows are
        ' matched on ProdId and tax rows on ProdCode.
        ProdCd_Whr_1 = "ProdId='" & Replace(TxtProdCode.Text, "'", "''") & "'"
        ProdCd_Whr_2 = "ProdCode='" & Replace(TxtProdCode.Text, "'", "''") & "'"
        ' These form-level strings are filled below and shared with the history and save helpers,
        ' so each save starts them empty.
        Sql = "" : FldName = "" : FldValue = "" : ChangedFlds = "" : ChangedFldsWidDtl = ""
        ChngeFldWthStr_2 = "" : ChangeFldWthVal_2 = "" : El_Str = "" : Msg_Txt = ""
        Bch = Trim(TxtBatchNo.Text)
        ' Err_Lab shows this text. For modify it becomes "Record Not Modified." before the history
        ' step.
        Msg_Free_Str = "Record Not Saved."
        ' No kit chosen gives a KitId of 0. Otherwise the combo's value is converted to Short.
        If Trim(CmbKit.SelectedValue) Is Nothing Or Trim(CmbKit.Text) = "" Then
            Ky_Cd = 0
        Else
            Ky_Cd = Trim(CmbKit.SelectedValue)
        End If
        ' The trailing space in "&Save " tells a new record apart. Get_MaxCode is called before
        ' TxtProdCode is read below. IsMJV_Bool is handed to Upd_Ins_RcrdInMstr_DS as its
        ' insert-or-update flag.
        If BtnSave.Text = "&Save " Then
            Get_MaxCode()
            IsMJV_Bool = True
            Msg_Txt = "Created From Product Master."
        Else
            IsMJV_Bool = False
            Msg_Txt = "Modified From Product Master."
        End If

        ' Blk_Photo is stored in the IsDiscount field, so any positive discount percent marks the
        ' product Y. Get_ProductDetail on the party bill uses IsDiscount to decide whether the
        ' party group commission comes off DP.
        If Val(TxtDiscPer.Text) > 0 Then
            Blk_Photo = "Y"
        End If

        Try
            '' Modify Record
            If BtnSave.Text = "&Modify" Then
                ' Plain lists and detailed lists are both built. The plain ChangedFlds fills the
                ' LastModified value below, and the detailed ones feed the history queries. The
                ' second pair passes the tax field names as the third argument.
                ChangedFlds = ModuleFun.Changed_Fields(PnlBorder, False)
                ChangedFldsWidDtl = ModuleFun.Changed_Fields(PnlBorder, True, , "ProdId: " & Trim(TxtProdCode.Text))
                ChangedFlds_2 = ModuleFun.Changed_Fields(PnlBorder, False, "vattax;csttax;withcform")
                ChangedFldsWidDtl_2 = ModuleFun.Changed_Fields(PnlBorder, True, "vattax;csttax;withcform", "ProdId : " & Trim(TxtProdCode.Text))
            End If

            ' The numeric part of the product code is stored as ProductCode.
            Dim PNo As Integer = Get_NumValue_FromString(Trim(TxtProdCode.Text))

            ' Each name pairs by position with a value built below, so adding or moving a field
            ' means changing both strings in the same place.
            FldName = "GenerateBy;CatId;SubCatId;UserProdId;ProductCode;ProdId;ProductName;ProductDesc;PurchaseRate;MRP;DP;OtherStateDP;BV;CV;PV;RP;IsCardIssue;IsDiscount;OnWebSite;PurchaseFrom;PurchaseStore;Discount;VDiscount;BId;BarcodeType;BCode;Barcode;IsExpired;MfgDate;ExpDate;OpStockQty;Remarks;ActiveStatus;UserId;LastModified;IMEINo;BNo;TaxType;ProdCommssn;DP1;DiscInRs;SpclOffer;HotSell;IsForPC;IsFlexible;CalcKitRate;MsgText;MsgStatus;IsVProd;PinIssue;KitId;FundPoint;ProductType;BatchNo;HSNCode;UOM;ItemType"
            ' The values are separated by ";", so a pasted or loaded ";" is left out of the typed texts.
            FldValue = Trim(ModuleFun.SoldBy) & ";" & Val(CmbCategory.SelectedValue) & ";" & Val(CmbSubCat.SelectedValue) & ";"
            FldValue = FldValue & Replace(Trim(TxtUserProdCode.Text), ";", "") & ";" & Val(PNo) & ";" & Trim(TxtProdCode.Text) & ";"
            FldValue = FldValue & Replace(Trim(TxtProdName.Text), ";", "") & ";" & Replace(Trim(TxtDesc.Text), ";", "") & ";" & Val(TxtPurRate.Text) & ";"
            FldValue = FldValue & Val(TxtMRP.Text) & ";"

            FldValue = FldValue & Val(TxtDP.Text) & ";" & Val(TxtOthrSttDP.Text) & ";" & Val(TxtBV.Text) & ";"
            FldValue = FldValue & Val(TxtCV.Text) & ";" & Val(TxtPV.Text) & ";" & Val(TxtRP.Text) & ";"
            ' CmbKitProd fills IsCardIssue. On the party bill, IsCardIssue Y makes the product
            ' type K. Here, Y makes the opening-stock journal type K.
            FldValue = FldValue & Trim(CmbKitProd.SelectedValue) & ";" & Trim(Blk_Photo) & ";" & Trim(CmbOnWbSite.SelectedValue) & ";"

            ' PurchaseFrom and PurchaseStore both take SoldBy.
            FldValue = FldValue & Trim(ModuleFun.SoldBy) & ";" & Trim(ModuleFun.SoldBy) & ";" & Val(TxtDiscPer.Text) & ";"
            FldValue = FldValue & Val(TxtVDisc.Text) & ";" & Val(TxtBID.Text) & ";" & Trim(CmbBarType.SelectedValue) & ";"
            FldValue = FldValue & Replace(Trim(TxtBCode.Text), ";", "") & ";" & Replace(Trim(TxtBarcode.Text), ";", "") & ";"

            ' Both dates go as dd-MMM-yyyy text.
            FldValue = FldValue & Trim(CmbIsExpirable.SelectedValue) & ";" & Format(DTPMfgDate.Value, "dd-MMM-yyyy") & ";" & Format(DTPExpDate.Value, "dd-MMM-yyyy") & ";"

            FldValue = FldValue & Val(TxtOpStkQty.Text) & ";" & Replace(Trim(TxtRemarks.Text), ";", "") & ";" & Trim(CmbStatus.SelectedValue) & ";"
            ' These values map to UserId, LastModified (the changed-field list), IMEINo 0, BNo 0,
            ' TaxType "V" and then ProdCommssn.
            FldValue = FldValue & Val(UserId) & ";" & Trim(ChangedFlds) & ";" & Val(0) & ";" & Val(0) & ";" & "V" & ";" & Val(TxtProdCommssn.Text) & ";" & Val(TxtDP1.Text) & ";" & Val(TxtDiscInRs.Text) & ";"

            FldValue = FldValue & Trim(CmbSpclOffer.SelectedValue) & ";" & Trim(UCase(CmbHotSell.SelectedValue)) & ";" & Trim(UCase(CmbIsForPC.SelectedValue)) & ";"
            FldValue = FldValue & Trim(CmbIsFlexible.SelectedValue) & ";" & Trim(CmbKitRate.SelectedValue) & ";"

            FldValue = FldValue & Replace(Trim(TxtMsgText.Text), ";", "") & ";" & Trim(UCase(CmbMsgStatus.SelectedValue)) & ";" & Trim(UCase(CmbVoucherProd.SelectedValue)) & ";"
            ' After KitId come FundPoint 0 and ProductType "P". The last value, ItemType, has no
            ' trailing ';'.
            FldValue = FldValue & Trim(UCase(CmbIssuePin.SelectedValue)) & ";" & Trim(Ky_Cd) & ";0;P;" & Replace(Trim(Bch), ";", "") & ";" & Replace(Trim(TxtHSNCode.Text), ";", "") & ";" & Replace(Trim(TxtUOM.Text), ";", "") & ";" & Trim(UCase(CmbItemType.SelectedValue))

            ' The GST rate is split into two halves. For example, 18 gives Tax_Per 9 and
            ' T_Def_Rate 9, stored as VATTax 18, CSTTax 9 and STax 9. Within one state the bill
            ' adds STax and CSTTax (9 + 9), and across states it uses VATTax (18).
            Def_Rate = Val(CmbGST.SelectedValue)

            If Val(Def_Rate) > 0 Then
                Tax_Per = Def_Rate * 50 / 100
                T_Def_Rate = Tax_Per
            End If

            '' Setting Up Tax Fields Values
            FldName_2 = "GenerateBy;ProdCode;StateCode;VATTax;CSTTax;STax;WithCForm;AValue;Remarks;ActiveStatus;UserId;LastModified"
            ' The tax row is keyed to the company's state code.
            FldValue_2 = Trim(ModuleFun.SoldBy) & ";" & Trim(TxtProdCode.Text) & ";" & Val(ModuleFun.CompStateCode) & ";"
            FldValue_2 = FldValue_2 & Def_Rate & ";" & Tax_Per & ";" & T_Def_Rate & ";"
            ' WithCForm and AValue are always 0.
            FldValue_2 = FldValue_2 & Val(0) & ";" & Val(0) & ";"

            ' ChangedFlds_2 fills LastModified of the tax row.
            FldValue_2 = FldValue_2 & Replace(Trim(TxtRemarks.Text), ";", "") & ";" & Trim(CmbStatus.SelectedValue) & ";" & Val(UserId) & ";" & Trim(ChangedFlds_2)
            '======== Update MstrTbl_2 ============'
            If ModuleFun.Upd_Ins_RcrdInMstr_DS(FldName_2 & ";AStatus", FldValue_2 & ";" & Trim(CmbStatus.Text), IsMJV_Bool, ProdCd_Whr_2, Mstr_DS, Sv_TblNm_2) = False Then
                GoTo Err_Lab
            Else
                ' These tax names and values are appended to the product row when it is written
                ' into Mstr_DS later, so the cached product row also carries StateCode, VATTax,
                ' CSTTax and STax.
                ChngeFldWthStr_2 = ";StateCode;VATTax;CSTTax;STax;WithCForm;AValue"
                ChangeFldWthVal_2 = ";" & Val(ModuleFun.CompStateCode) & ";" & Def_Rate & ";" & Tax_Per & ";" & T_Def_Rate & ";" & Val(0) & ";" & Val(0)
            End If

            ' The barcode row is keyed by BId. Its Remarks holds Msg_Txt, either created or
            ' modified.
            FldName_3 = "BId;GenerateBy;GenerateDate;SupplierCode;ProdId;ProductName;BatchNo;BType;BarcodeType;BCode;Barcode;IsExpired;MfgDate;ExpDate;PRate;MRP;DP;Remarks;ActiveStatus;DP1;BV;PV;CV;RP"
            FldValue_3 = Val(TxtBID.Text) & ";" & Trim(ModuleFun.SoldBy) & ";" & Format(Get_ServerDate(), "dd-MMM-yyyy") & ";" & Val(0) & ";" & Trim(TxtProdCode.Text) & ";"
            FldValue_3 = FldValue_3 & Replace(Trim(TxtProdName.Text), ";", "") & ";" & Replace(Trim(Bch), ";", "")
            FldValue_3 = FldValue_3 & ";" & Trim(CmbBarType.SelectedValue) & ";" & Trim(CmbBarType.Text) & ";" & Replace(Trim(TxtBCode.Text), ";", "") & ";" & Replace(Trim(TxtBarcode.Text), ";", "")
            FldValue_3 = FldValue_3 & ";" & Trim(CmbIsExpirable.SelectedValue) & ";" & Format(DTPMfgDate.Value, "dd-MMM-yyyy") & ";" & Format(DTPExpDate.Value, "dd-MMM-yyyy")
            FldValue_3 = FldValue_3 & ";" & Val(TxtPurRate.Text) & ";" & Val(TxtMRP.Text) & ";" & Val(TxtDP.Text)
            FldValue_3 = FldValue_3 & ";" & Trim(Msg_Txt) & ";" & Trim(CmbStatus.SelectedValue) & ";" & Val(TxtDP1.Text) & ";" & Val(TxtBV.Text) & ";" & Val(TxtPV.Text) & ";" & Val(TxtCV.Text) & ";" & Val(TxtRP.Text)

            If ModuleFun.Upd_Ins_RcrdInMstr_DS(FldName_3 & ";AStatus", FldValue_3 & ";" & Trim(CmbStatus.Text), IsMJV_Bool, "BId=" & Val(TxtBID.Text) & "", Mstr_DS, Sv_TblNm_3) = False Then
                GoTo Err_Lab
            End If

            '================ START MANAGE HISTORY STOCK QTY ================'
            ProdCdStr = " ProdId='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "' AND Barcode='" & Replace(Trim(TxtBarcode.Text), "'", "''") & "' AND BatchNo='" & Replace(Trim(Bch), "'", "''") & "'"
            Get_MaxBarCode(True)

            ' The current barcode rows for this product, barcode and batch are copied to the temp
            ' table with the user id and server time. They are then deleted and one fresh row is
            ' inserted. The temp table must have the barcode table's columns followed by two more.
            El_Str = " INSERT INTO " & Trim(Sv_TempTblNm_3) & " SELECT *,'" & Val(UserId) & "',GetDate() FROM " & Trim(Sv_TblNm_3) & " Where " & Trim(ProdCdStr)

            El_Str = El_Str & " ;DELETE FROM " & Trim(Sv_TblNm_3) & " Where " & Trim(ProdCdStr)

            ' Values go in column order, so BV lands in Val1 and PV in Val2, and LastModified is
            ' stored empty.
            El_Str = El_Str & " INSERT INTO " & Trim(Sv_TblNm_3) & "(BId,GenerateBy,GenerateDate,SupplierCode,ProdId,BatchNo,BType,BarcodeType,BCode,Barcode," & _
                                "IsExpired,MfgDate,ExpDate,PRate,MRP,DP,Remarks,ActiveStatus,UserId,LastModified,DP1,Val1,Val2,CV,RP)" & _
                            " SELECT " & "'" & Val(TxtBID.Text) & "','" & Trim(ModuleFun.SoldBy) & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Val(0) & "','" & Replace(Trim(TxtProdCode.Text), "'", "''") & "','" & Replace(Trim(Bch), "'", "''") & _
                            "','" & Trim(CmbBarType.SelectedValue) & "','" & Replace(Trim(CmbBarType.Text), "'", "''") & _
                            "','" & Replace(Trim(TxtBCode.Text), "'", "''") & "','" & Replace(Trim(TxtBarcode.Text), "'", "''") & "','" & Trim(CmbIsExpirable.SelectedValue) & _
                            "','" & Format(DTPMfgDate.Value, "dd-MMM-yyyy") & "','" & Format(DTPExpDate.Value, "dd-MMM-yyyy") & "','" & Val(TxtPurRate.Text) & "','" & Val(TxtMRP.Text) & _
                            "','" & Val(TxtDP.Text) & "','" & Trim(Msg_Txt) & "','" & Trim(CmbStatus.SelectedValue) & "','" & Trim(UserId) & "','" & Trim("") & "'," & Val(TxtDP1.Text) & "," & Val(TxtBV.Text) & "," & Val(TxtPV.Text) & "," & Val(TxtCV.Text) & "," & Val(TxtRP.Text)

            ' Opening stock is journalled only when the quantity is above zero and its box is
            ' enabled. For example, 10 units of a kit product give a type K journal of 10.
            If Val(TxtOpStkQty.Text) > 0 And TxtOpStkQty.Enabled = True Then
                JvTp = "P"
                If Trim(CmbKitProd.SelectedValue) = "Y" Then
                    JvTp = "K"
                End If
                ' Get_MaxStckJV is called before JNo_ and JVNo_ are read into the insert.
                Get_MaxStckJV()

                ' JVNo_ fills both JvNo and RefNo, and the journal type is "O". Err_Lab later
                ' deletes this row by the same JVNo_ and FSessId.
                El_Str = El_Str & " ;INSERT INTO TrnStockJV (FSessId,JNo,JvNo,StockDate,SoldBy,FCode,PartyName,RefNo,ProdId,ProductName,BatchNo,Barcode,Qty,JType,Remarks,UserID,UserName,Version,ProdType) "
                El_Str = El_Str & " SELECT " & "'" & Val(FSessId) & "','" & Trim(JNo_) & _
                    "','" & Trim(JVNo_) & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "'"
                El_Str = El_Str & ",'" & Trim(ModuleFun.SoldBy) & "','" & Trim(ModuleFun.SoldBy) & "','" & Replace(Trim(ModuleFun.SoldBy_Name), "'", "''") & "','" & Trim(JVNo_) & _
                  "','" & Replace(Trim(TxtProdCode.Text), "'", "''") & _
                "','" & Replace(Trim(TxtProdName.Text), "'", "''") & "','" & Replace(Trim(Bch), "'", "''") & "','" & Replace(Trim(TxtBarcode.Text), "'", "''") & "'"
                El_Str = El_Str & ",'" & Val(TxtOpStkQty.Text) & "','" & "O" & "','" & "Opening Stock of Product Registration." & _
                "','" & Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Trim(UCase(JvTp)) & "'"
            End If

            ' The archive, delete, insert and any stock journal are wrapped by Add_SqlTransaction
            ' and sent in one FireQuery call.
            El_Str = Add_SqlTransaction(El_Str)
            If MyWs.FireQuery(El_Str, DsnName, UserName, Passw) = False Then
                GoTo Err_Lab
            End If

            ' For modify, the cached product row in Mstr_DS is updated first. Only then are the
            ' product history and after it the tax history sent.
            If BtnSave.Text = "&Modify" Then
                Msg_Free_Str = "Record Not Modified."
                '============ Historty Start ============'
                Sql = Get_TempData_Qry(Sv_TempTblNm, Sv_TblNm, ProdCd_Whr_1, "", "N", "") & ";"
                Sql = Sql & Get_DataHistory_Qry(ChangedFldsWidDtl, Me.AccessibleDescription)

                Sql = Add_SqlTransaction(Sql)

                ' False makes this an update of the row matched by ProdId, with the tax fields
                ' appended.
                If ModuleFun.Upd_Ins_RcrdInMstr_DS(FldName & ";AStatus" & ChngeFldWthStr_2, FldValue & ";" & Trim(CmbStatus.Text) & ChangeFldWthVal_2, False, ProdCd_Whr_1, Mstr_DS, Sv_TblNm) = False Then
                    GoTo Err_Lab
                Else
                    If MyWs.FireQuery(Sql, DsnName, UserName, Passw) = True Then
                        Sql_2 = Get_TempData_Qry(Sv_TempTblNm_2, Sv_TblNm_2, ProdCd_Whr_2, "", "N", "") & ";"
                        Sql_2 = Sql_2 & Get_DataHistory_Qry(ChangedFldsWidDtl_2, Me.AccessibleDescription)

                        Sql_2 = Add_SqlTransaction(Sql_2)
                        If MyWs.FireQuery(Sql_2, DsnName, UserName, Passw) = False Then
                            GoTo Err_Lab
                        End If
                    Else
                        GoTo Err_Lab
                    End If
                End If
                '========= Historty End ==========='
            End If

            ' The tax row is saved only after the product save returns True. If the product save
            ' returns False, no GoTo is needed because control falls straight into Err_Lab.
            Sql = "Select * From M_ProductMaster Where " & ProdCd_Whr_1
            If Save_Data_WebSrvc(Sql, FldName, FldValue, Temp_Ds, "SvProd", Dr_Dp, Sv_ValFld, Trim(TxtProdCode.Text), 0) = True Then
                Sql_2 = "Select * From M_TaxMaster Where " & ProdCd_Whr_2
                If Save_Data_WebSrvc(Sql_2, FldName_2, FldValue_2, Temp_Ds, "SvTax", Dr_Dp, Sv_ValFld_1, Trim(TxtProdCode.Text), 0) = False Then
                    GoTo Err_Lab
                End If

                ' The image is uploaded only when a picture is shown and FlNm names its file. Its
                ' bytes go as a parameter, not inside the SQL text.
                If PicProduct.Image Is Nothing = False And FlNm <> "" Then
                    If Cnn.State = ConnectionState.Closed Then Cnn.Open()
                    Cmd_Img_Up = "UPDATE M_ProductMaster SET ProdImg=@ProdImg WHERE ProdID=@ProdID"

                    Img_Up_CC = New SqlClient.SqlCommand(Cmd_Img_Up, Cnn)

                    FlInf_L1_Img = New System.IO.FileInfo(FlNm)

                    FlSm_L1_Img = FlInf_L1_Img.OpenRead
                    ' The buffer matches the file length. For example, a 2048-byte file fills
                    ' indices 0 to 2047.
                    ReDim ByteDataImg_L1(CInt(FlSm_L1_Img.Length) - 1)

                    FlSm_L1_Img.Read(ByteDataImg_L1, 0, CInt(FlInf_L1_Img.Length))
                    Img_Up_CC.Parameters.Add("@ProdImg", SqlDbType.Image).Value = ByteDataImg_L1
                    Img_Up_CC.Parameters.AddWithValue("@ProdID", Trim(TxtProdCode.Text))
                    Img_Up_CC.ExecuteNonQuery()
                End If

                ' A new product row is added to Mstr_DS only here, after both server saves
                ' succeed. A modified row was updated before the history step.
                If BtnSave.Text = "&Modify" Then
                    MsgBox("Record Modified Successfully.", MsgBoxStyle.Question, "Modified!!!")
                Else
                    If ModuleFun.Upd_Ins_RcrdInMstr_DS(FldName & ";AStatus" & ChngeFldWthStr_2, FldValue & ";" & Trim(CmbStatus.Text) & ChangeFldWthVal_2, True, "", Mstr_DS, Sv_TblNm) = False Then
                        GoTo Err_Lab
                    Else
                        MsgBox("Record Saved Successfully.", MsgBoxStyle.Question, "Saved!!!")
                    End If
                End If
                ' After a success the grid is reloaded and Err_Lab is skipped.
                Reload_DataOnSearchingGrid()
                GoTo End_Brnch
            End If

' For a new record, the rows already written under this code and journal number are deleted from
' the product, tax, barcode and stock journal tables. Control then falls through to End_Brnch.
Err_Lab:
            MsgBox(Msg_Free_Str, MsgBoxStyle.Critical, "Error!!!")
            If BtnSave.Text = "&Save " Then
                Sql = "DELETE FROM M_ProductMaster Where " & ProdCd_Whr_1
                Sql = Sql & " ;DELETE FROM M_TaxMaster Where " & ProdCd_Whr_2
                Sql = Sql & " ;DELETE FROM M_BarcodeMaster Where " & ProdCd_Whr_1
                Sql = Sql & " ;DELETE FROM TrnStockJV Where JVNo='" & Trim(JVNo_) & "' And FSessId='" & Val(FSessId) & "'"

                Sql = Add_SqlTransaction(Sql)
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
            End If
            TxtProdName.SelectAll() : TxtProdName.Focus()

End_Brnch:
            ' The form is reset after both success and Err_Lab. The Catch path does not reset it.
            Reset_Form()
        Catch ex As Exception
            ' An exception gets the same cleanup as Err_Lab. The raw message is shown first, then
            ' the usual failure text.
            MsgBox("SvRcrd: " & ex.Message)
            MsgBox(Msg_Free_Str, MsgBoxStyle.Critical, "Error!!!")
            If BtnSave.Text = "&Save " Then
                Sql = "DELETE FROM M_ProductMaster Where " & ProdCd_Whr_1
                Sql = Sql & " ;DELETE FROM M_TaxMaster Where " & ProdCd_Whr_2
                Sql = Sql & " ;DELETE FROM M_BarcodeMaster Where " & ProdCd_Whr_1
                Sql = Sql & " ;DELETE FROM TrnStockJV Where JVNo='" & Trim(JVNo_) & "' And FSessId='" & Val(FSessId) & "'"

                Sql = Add_SqlTransaction(Sql)
                MyWs.FireQuery(Sql, DsnName, UserName, Passw)
            End If
            TxtProdName.SelectAll() : TxtProdName.Focus()
        End Try
    End Sub

End Class
