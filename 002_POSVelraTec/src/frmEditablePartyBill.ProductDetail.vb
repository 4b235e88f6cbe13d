' Fills the product line-entry fields of the party bill form from a scanned barcode or a typed
' product code, then works out the line's rate, tax, commission and discount. Get_ProductDetail
' reads the cached barcode, product and tax tables in Mstr_DS, fetches the party-group commission
' through MyWs.RetrData, and calls Fill_BatchCombo, GetExtraDiscount, Check_CurrentStock and
' Calc_ProdCommssnAsTDisc_OR_TDisc in that order. It sets class-level fields such as InvoiceType_,
' TaxType_, IsKit_, ProdType_ and BillOn_ as well as the text boxes. A validation failure puts a
' message in Str_ and reaches the ShowMsg label, which reports it, clears the entry and refocuses
' the search box; success leaves quantity 1 selected.
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' Search_ByBarcode resolves the product code from TxtBarcode first; when False, TxtProdCode
    ''' must already hold the code. Fill_Batch reloads the batch combo; when False, the batch
    ''' already selected is used. Str_ stays empty unless a check fails, and that is how ShowMsg
    ''' tells failure from success.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, Optional ByVal Fill_Batch As Boolean = True)
        Dim vMrp As Double = "0"
        Dim SType_ As String = "0"
        Dim strDelhiOn As String = "N"
        Dim strISDiscountIssue As String = "N", strProdSaleDiscountOn As String = "Y"
        Dim BillType_ As String = ""
        Dim strPinIssue As String = "N"
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue))
        Dim StrSearch As String = ""
        Dim Param_Index As Double = 0
        Dim Ind As Double = 0
        Dim TaxPer_ As Double = 0
        Dim StrSearch2 As String = ""
        Dim StrSearchBarcode As String = ""
        Dim strProdId_ As String = ""
        Dim Str_ As String = ""
        Dim strBarcode_ As String = ""
        TaxType_ = ""
        ' Used as the message box title; messages that do not set their own header show under this
        ' default.
        Dim Str_Hdr_ As String = "Blank!!!"
        Dim BV_ As Double = 0, CV_ As Double = 0, PV_ As Double = 0, RP_ As Double = 0
        Dim Prod_Comsn_Perc_ As Double = 0
        Dim PartyStateCode_ As Double = 0
        Dim DP_ As Double = 0, DP_Excld_TAX_ As Double = 0, Commssn_Amt_ As Double = 0
        Dim ProdDiscount_ As Double = 0, TDisc_ As Double = 0
        Dim vReward As Double = 0, PVDiscount_ As Double = 0
        Dim SoldBy_StateCode As String = 0, CSTTaxPer_ As String = 0
        SoldBy_StateCode = Val(SoldByStateCode)
        IsKit_ = "N"
        ProdType_ = "P"
        BillType_ = Trim(UCase(CmbBillType.SelectedValue))

        PartyState_TaxPer_ = 0

        Dim StrSearchBatch As String = ""
        Dim strExpirey As String
        Dim ExpDate_ As Date, MfgDate_ As Date
        Dim DefParam_Dr As System.Data.DataRow()
        Dim RowIdx_ As Int16

        Try
            PartyStateCode_ = Val(TxtPartyStateCode.Text)

            ' In barcode mode ("B") an empty barcode is rejected before any table lookup.
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                Str_ = "Please Enter Barcode."
            Else
                'Get Product Detail
                If Search_ByBarcode Then
                    StrSearchBarcode = "ActiveStatus='Y' And Barcode='" & Trim(TxtBarcode.Text) & "'"
                    DefParam_Dr = Mstr_DS.Tables("M_BarcodeMaster").Select(StrSearchBarcode)
                    ' UBound of an empty Select result is -1, so this means no active row matched.
                    If UBound(DefParam_Dr) = -1 Then
                        Str_ = "Barcode Not Found!!!"
                        GoTo ShowMsg
                    End If
                    ' Param_Index is always 0 here, so the first matching row decides the product
                    ' when several active rows share a barcode.
                    strProdId_ = DefParam_Dr(Param_Index).Item("ProdId")
                    TxtProdCode.Text = strProdId_
                End If
                If Fill_Batch Then
                    Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E")
                    If Search_ByBarcode And CmbBatchNo.Items.Count > 0 Then
                        ' Each item is selected in turn so CmbBatchNo.Text reflects it. The loop
                        ' stops on the item whose text equals the barcode; if none matches, the
                        ' last item stays selected.
                        For Ind1 As Integer = 0 To CmbBatchNo.Items.Count - 1
                            CmbBatchNo.SelectedIndex = Ind1
                            If Trim(TxtBarcode.Text) = Trim(CmbBatchNo.Text) Then
                                CmbBatchNo.Text = Trim(TxtBarcode.Text)
                                Exit For
                            End If
                        Next Ind1
                    End If
                End If

                ' Three filters on the same code: the batch row in M_BarcodeMaster, the product in
                ' M_ProductMaster (keyed by ProdId) and the tax row in M_TaxMaster (keyed by
                ' ProdCode).
                StrSearchBatch = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "' AND BatchNo='" & Trim(CmbBatchNo.Text) & "'"
                StrSearch = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "'"
                StrSearch2 = "ActiveStatus='Y' And ProdCode ='" & Trim(TxtProdCode.Text) & "'"
                DefParam_Dr = Mstr_DS.Tables("M_ProductMaster").Select(StrSearch)
                If UBound(DefParam_Dr) = -1 Then
                    Str_ = "Product Detail Not Found!!!"
                Else
                    TxtProdCode.Text = DefParam_Dr(Param_Index).Item("ProdId")
                    TxtProdName.Text = DefParam_Dr(Param_Index).Item("ProductName")
                    strISDiscountIssue = DefParam_Dr(Param_Index).Item("IsCardIssue")
                    strProdSaleDiscountOn = DefParam_Dr(Param_Index).Item("CalcKitRate")
                    TxtHSNCode.Text = DefParam_Dr(Param_Index).Item("HSNCode")
                    TxtUOM.Text = DefParam_Dr(Param_Index).Item("UOM")
                    strPinIssue = DefParam_Dr(Param_Index).Item("PinIssue")
                    ' A product with PinIssue "Y" may only go on a kit bill ("K"), and one with
                    ' "N" may not go on a kit bill; either mismatch stops here.
                    If Trim(UCase(strPinIssue)) = "Y" And Trim(UCase(BillType_)) = "N" Then
                        Str_ = "Kit(Pin) Product Not Allowed,Please Use Kit Bill Option."
                        Str_Hdr_ = "Please Check!!!"
                    ElseIf Trim(UCase(strPinIssue)) = "N" And Trim(UCase(BillType_)) = "K" Then
                        Str_ = "General Product Not Allowed,Please Use Product Bill Option."
                        Str_Hdr_ = "Please Check!!!"
                    Else
                        ' The kit flag comes from the IsCardIssue column, and a kit forces
                        ' ProdType_ to "K" whatever ProductType holds.
                        IsKit_ = Trim(UCase(strISDiscountIssue))
                        ProdType_ = Trim(UCase(DefParam_Dr(Param_Index).Item("ProductType")))
                        If Trim(UCase(IsKit_)) = "Y" Then ProdType_ = "K"
                        TaxType_ = Trim(DefParam_Dr(Param_Index).Item("TaxType"))
                        ' These point values are provisional; the batch row read further down
                        ' overwrites all four.
                        BV_ = DefParam_Dr(Param_Index).Item("BV")
                        CV_ = DefParam_Dr(Param_Index).Item("CV")
                        PV_ = DefParam_Dr(Param_Index).Item("PV")
                        RP_ = DefParam_Dr(Param_Index).Item("RP")
                        Prod_Comsn_Perc_ = DefParam_Dr(Param_Index).Item("ProdCommssn")
                        ProdDiscount_ = DefParam_Dr(Param_Index).Item("Discount")
                        strDelhiOn = DefParam_Dr(Param_Index).Item("IsDiscount")
                        PVDiscount_ = DefParam_Dr(Param_Index).Item("VDiscount")
                        vReward = DefParam_Dr(Param_Index).Item("FundPoint")
                        ' Preliminary tax type only; it is set again from the state codes and
                        ' invoice type once the tax row is found.
                        If Trim(UCase(InvoiceType_)) = "S" Then TaxType_ = "E"
                        If TaxType_ = "" Then TaxType_ = "CS"
                        TaxType_ = UCase(TaxType_)

                        DefParam_Dr = Mstr_DS.Tables("M_BarcodeMaster").Select(StrSearchBatch)
                        If UBound(DefParam_Dr) = -1 Then
                            Str_ = "Batch No./Barcode Not Found!!!"
                        Else
                            RowIdx_ = 0
                            ' Only in barcode mode is every batch row checked. Any row flagged
                            ' IsExpired "Y" and past ServerDate rejects the whole entry, not just
                            ' the scanned row. The yyyy-MM-dd strings compare in date order, so
                            ' 2024-01-05 < 2024-02-01 holds as text. RowIdx_ ends on the last row
                            ' whose barcode matches, and stays 0 otherwise.
                            If UCase(TxtSType.Text) = "B" Then
                                For Ind = 0 To UBound(DefParam_Dr)
                                    strBarcode_ = DefParam_Dr(Ind).Item("Barcode")
                                    strExpirey = DefParam_Dr(Ind).Item("IsExpired")
                                    MfgDate_ = DefParam_Dr(Ind).Item("MfgDate")
                                    ExpDate_ = DefParam_Dr(Ind).Item("ExpDate")
                                    'Check Date Expired Validation 
                                    If UCase(Trim(strExpirey)) = "Y" Then
                                        If Format(ExpDate_, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
                                            Str_ = "Batch has been Expired."
                                            Str_ = Str_ & vbNewLine & " on dated: " & Format(ExpDate_, "dd-MMM-yyyy")
                                            Str_Hdr_ = "Expired!!! "
                                            GoTo ShowMsg
                                        End If
                                    End If

                                    If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(strBarcode_)) Then
                                        RowIdx_ = Ind
                                    End If
                                Next Ind
                            End If

                            'Put Barcode value in the Barcode text box
                            TxtBarcode.Text = DefParam_Dr(RowIdx_).Item("Barcode")

                            'Put Purchase Rate in The PurRate Text Box
                            TxtPurRate.Text = DefParam_Dr(RowIdx_).Item("PRate")

                            'Put MRP in The MRP Text Box
                            vMrp = DefParam_Dr(RowIdx_).Item("MRP")
                            TxtMRP.Text = Val(vMrp)
                            DP_ = DefParam_Dr(RowIdx_).Item("DP")
                            BV_ = DefParam_Dr(RowIdx_).Item("BV")
                            CV_ = DefParam_Dr(RowIdx_).Item("CV")
                            PV_ = DefParam_Dr(RowIdx_).Item("PV")
                            RP_ = DefParam_Dr(RowIdx_).Item("RP")
                            ' A kit product whose CalcKitRate is "N" is billed at a DP of zero,
                            ' which later also zeroes its tax percentages.
                            If Trim(UCase(strISDiscountIssue)) = "Y" And Trim(UCase(strProdSaleDiscountOn)) = "N" Then
                                DP_ = 0
                            End If
                            ' Marks the line as billed on DP and restores the DP label caption
                            ' kept in its Tag.
                            BillOn_ = "D" : Me.LblDP.Text = Me.LblDP.Tag

                            Commssn_Amt_ = Val(DP_)

                            Dim VSparty_Id_ As Int16 = Val(TxtPartyGroupId.Text)
                            Dim TradeComssn_, FullDelhi As Double
                            TradeComssn_ = 0 : FullDelhi = 0
                            Dim vStockDs As New DataSet
                            ' Looks up the trade commission percentage for the party's group; with
                            ' no row it stays 0 and DP is unchanged.
                            Sql = "Select GroupId,Commission From M_PartyDiscount Where GroupId='" & Val(VSparty_Id_) & "'"
                            MyWs.RetrData(vStockDs, "GetCmssn", Sql, DsnName, UserName, Passw)
                            If vStockDs.Tables("GetCmssn").Rows.Count > 0 Then
                                TradeComssn_ = vStockDs.Tables("GetCmssn").Rows(0).Item("Commission")
                            End If
                            ' Only non-kit products flagged IsDiscount "Y" take the group
                            ' commission off DP. For example, DP 500 with commission 10 becomes
                            ' 500 - 50 = 450.
                            If UCase(strDelhiOn) = "Y" And Trim(UCase(IsKit_)) = "N" Then
                                FullDelhi = (DP_ * TradeComssn_) / 100
                                DP_ = (DP_ - FullDelhi)
                            End If

                            ' The extra product discount is subtracted after the group commission,
                            ' so it comes off the already reduced DP.
                            DP_ = DP_ - GetExtraDiscount(Trim(UCase(TxtProdCode.Text)))

                            TxtDP.Text = Val(DP_)
                            Dim strPinNo As String
                            strPinNo = Trim(CmbBatchNo.Text)
                            ' Checks stock for one unit of the chosen batch. On failure, quantity
                            ' is set to 0 and the method exits without passing ShowMsg, so the
                            ' filled fields are left in place.
                            If Check_CurrentStock(Val(1), Trim(TxtProdCode.Text), Trim(strPinNo), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then
                                TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
                            End If

                            SType_ = 1

                            'Put Tax Per In The TaxPer Hidden Text Box
                            DefParam_Dr = Mstr_DS.Tables("M_TaxMaster").Select(StrSearch2)
                            If UBound(DefParam_Dr) = -1 Then
                                Str_ = "Tax Not Registered!!!"
                            Else

                                ' A party with no state code is treated as being in the seller's
                                ' state, which selects the CS (intra-state) branch.
                                If Val(PartyStateCode_) = 0 Then PartyStateCode_ = Val(SoldByStateCode)

                                ' The same state gives type "CS" with STax plus CSTTax. Another
                                ' state gives type "I" with VATTax alone, and CSTTaxPer_ stays 0.
                                If Val(PartyStateCode_) = Val(SoldBy_StateCode) Then
                                    TaxType_ = "CS" : TaxPer_ = DefParam_Dr(Param_Index).Item("STax") : CSTTaxPer_ = DefParam_Dr(Param_Index).Item("CSTTax")
                                Else
                                    TaxPer_ = DefParam_Dr(Param_Index).Item("VATTax") : TaxType_ = "I"
                                End If

                                'Tax Type Condition to Check Previous Concept and Sale(Duplicate Part)
                                If Trim(UCase(InvoiceType_)) = "S" Then
                                    TaxPer_ = 0 : CSTTaxPer_ = 0 : TaxType_ = "E"
                                End If
                                'Tax Type Condition to Check Previous Concept and Sale(Duplicate Part)

                                TxtBV.Text = Val(BV_)
                                TxtCV.Text = Val(CV_)
                                TxtPV.Text = Val(PV_)
                                TxtRP.Text = Val(RP_)

                                'Put Tax Per Value in the Hidden Textbox
                                If Val(DP_) <= 0 Then
                                    TaxPer_ = 0 : CSTTaxPer_ = 0
                                End If

                                ' Non-CS types, including "E", write only the IGST box, so the CS
                                ' boxes keep whatever they held before.
                                If TaxType_ = "CS" Then
                                    TxtTaxPer.Text = Val(TaxPer_) : TxtCGSTPer.Text = Val(CSTTaxPer_)
                                Else
                                    TxtIGSTPer.Text = Val(TaxPer_)
                                End If

                                'Put Reward Points value in the Reward Text Box
                                TxtFPoint.Text = Val(vReward)


                                'Put PV Discount Value in the PV Discount Text Box
                                TxtVDiscount.Text = Val(PVDiscount_)
                                'Put Tax Type Value in the TaxType Text Box
                                TxtTaxType.Text = Trim(UCase(TaxType_))

                                'Commission Calculation
                                Commssn_Amt_ = DP_
                                ' Without a positive commission percentage, Commssn_Amt_ stays
                                ' equal to DP for the tax back-out below.
                                If Val(Prod_Comsn_Perc_) > 0 Then
                                    ' For example, DP 450 at 20 percent gives a commission amount
                                    ' of 90.00 and a rate of 360, as Calculate_AmountQtyWise takes it.
                                    TxtCommssnAmt.Text = Math.Round((Val(DP_) * Val(Prod_Comsn_Perc_)) / 100, 2)
                                    Commssn_Amt_ = Val(DP_) - Val(TxtCommssnAmt.Text)
                                    TxtCommssn.Text = Val(Prod_Comsn_Perc_)
                                Else
                                    TxtCommssn.Text = 0
                                End If

                                ' Backs tax out of a tax-inclusive amount. For example, 118 at 9 +
                                ' 9 percent gives 118 * 100 / 118 = 100. When the product
                                ' commission percentage is above zero, this runs on DP less the
                                ' commission amount.
                                DP_Excld_TAX_ = (Val(Commssn_Amt_) * 100) / (100 + (Val(TaxPer_) + Val(CSTTaxPer_)))
                                ' The discount helper returns four semicolon-separated values:
                                ' product discount percentage, discount amount,
                                ' commission-as-discount value and commission basis, read here by
                                ' position.
                                If Val(DP_Excld_TAX_) > 0 Then
                                    Dim Cmssn_DiscForm_ As String = ""
                                    Cmssn_DiscForm_ = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), Val(TxtPartyGroupId.Text), Val(DP_Excld_TAX_), Val(ProdDiscount_), Trim(IsKit_))
                                    Dim Arr() As String = Cmssn_DiscForm_.Split(";")
                                    ProdDiscount_ = Arr(0) : TDisc_ = Arr(1)
                                    TxtCmmssnAsTDisc.Text = Arr(2)
                                    TxtCommssnOn.Text = Arr(3)

                                    TxtDiscPer.Text = Val(ProdDiscount_)
                                    TxtDiscAmt.Text = Val(TDisc_)
                                End If

                                ' The discount is subtracted only when it does not exceed the
                                ' tax-exclusive DP, so the result never goes negative; a larger
                                ' discount leaves the value unchanged.
                                If Val(DP_Excld_TAX_) >= Val(TDisc_) Then
                                    DP_Excld_TAX_ = Math.Round(Val(DP_Excld_TAX_) - Val(TDisc_), 2)
                                End If

                                TxtTaxExcldDP.Text = Val(DP_Excld_TAX_)

                                'Put Qty Value in the Qty Text Box
                                SType_ = 1
                                ' Each successful lookup starts the line at quantity 1.
                                TxtQty.Text = Val(SType_)
                            End If
                        End If
                    End If
                End If
            End If
' Single exit point for the GoTo jumps and for normal completion; a non-empty Str_ means a check
' failed.
ShowMsg:
            If Trim(Str_) <> "" Then
                MsgBox(Str_, MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, Str_Hdr_)
                ' A failed lookup clears the product fields and returns focus to the barcode box
                ' in barcode mode, or to the product name box otherwise.
                Clear_ProdDtl()
                If TxtSType.Text = "B" Then
                    TxtBarcode.SelectAll() : TxtBarcode.Focus()
                Else
                    Me.TxtProdName.SelectAll() : Me.TxtProdName.Focus()
                End If
            Else
                TxtQty.SelectAll()
                TxtQty.Focus()
            End If
        Catch ex As Exception
            ' Unexpected errors are only reported; the entry fields are not cleared and focus is
            ' not moved.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
