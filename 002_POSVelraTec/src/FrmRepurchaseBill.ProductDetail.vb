' Looks up the product behind a scanned barcode or an entered product id and fills the repurchase
' bill's line-entry fields with its price, tax rates and discount. It reads the form's cached
' tables in Mstr_DS in a fixed order: barcode to product id, batch combo, product row, batch row,
' stock check, tax row, then the discount helper. Each failed rule sets Message and jumps to one
' label, which shows the message, clears the detail fields and refocuses entry; success moves
' focus to quantity. It reads form-level settings such as category lists, seller state and
' preferred-customer status, and leaves TaxType_, IsKit_, ProdType_ and IsVocherProd_ set for the
' code that adds the line.
Imports System.Math
Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' When Search_ByBarcode is False, TxtProdCode must already hold the product id, because every
    ''' later filter is built from it.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, Optional ByVal Fill_Batch As Boolean = True)
        Dim MRP As Double = "0", Post_InvItems_Nos As String = "0"
        Dim Search_Str As String, Serch_Str As String, IsDiscount As String = "N", IsKit As String = "N", IsDisc_OnComm As String = "Y", BillType_ As String = "", IsPinAllow As String = "N"
        Dim RowI As Double, I As Double, STax As Double, ProdCode As String, Message As String, BarcodeNo As String, Datatype As String, Caption As String
        Dim Str_Arry() As DataRow, CurBarcodeRow As Short, SearchCriteria2 As String, SearchCriteria1 As String
        Dim BV As Double, CV As Double, PV As Double, RP As Double, CommssnPer As Double, DisPer As Double, Discount As Double, Find_Item As Double, Qty As Double, CheckBatchNo As String
        Dim DP_1 As String, TaxableDP As Double, Res_PartyStateCode As Double, VatSt_Code As String, CSTTax As String
        Dim CommssnDisc_Amt As Double, PostDiscPer As Double
        Dim IsExpired As String, MfgDate As Date, ExpDate As Date, DP As Double

        ' InvoiceType_ and TaxType_ are form-level fields, so they are reset here before each
        ' lookup.
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue)) : SearchCriteria1 = "" : RowI = 0 : I = 0 : STax = 0 : Search_Str = "" : Serch_Str = ""
        ProdCode = "" : Message = "" : BarcodeNo = "" : TaxType_ = "" : Datatype = "" : Caption = "Blank!!!"
        BV = 0 : CV = 0 : PV = 0 : RP = 0 : CommssnPer = 0 : Res_PartyStateCode = 0 : DP = 0 : TaxableDP = 0 : CommssnDisc_Amt = 0 : DisPer = 0 : Discount = 0 : Find_Item = 0 : PostDiscPer = 0
        DP_1 = 0 : VatSt_Code = 0 : CSTTax = 0
        ' IsVocherProd_, IsKit_ and ProdType_ are form-level results, reset to defaults so a
        ' failed lookup does not keep the previous product's flags.
        VatSt_Code = Val(SoldByWebStateId) : IsVocherProd_ = "N" : IsKit_ = "N" : ProdType_ = "P"
        BillType_ = Trim(UCase(CmbBillType.SelectedValue))
        SearchCriteria2 = ""
        Try
            Res_PartyStateCode = Val(TxtPartyStateCode.Text)
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then Message = "Please Enter Barcode." : GoTo Error_Msg
            If Search_ByBarcode = True Then
                Serch_Str = "ActiveStatus='Y' And Barcode='" & Trim(TxtBarcode.Text) & "'"
                Str_Arry = Mstr_DS.Tables("M_BarcodeMaster").Select(Serch_Str)
                If UBound(Str_Arry) = -1 Then
                    Message = "Barcode Not Found!!!" : GoTo Error_Msg
                Else
                    ' RowI stays 0, so when several active rows share a barcode the first one
                    ' supplies the product id.
                    ProdCode = Str_Arry(RowI).Item("ProdId")
                    TxtProdCode.Text = ProdCode
                End If
            End If
            If Fill_Batch = True Then
                Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E", False)
                If Search_ByBarcode = True And CmbBatchNo.Items.Count > 0 Then
                    Dim I0 As Integer = 0 : I0 = 0
                    ' Each batch is selected in turn until its text equals the barcode; if none
                    ' matches, the loop ends with the last batch still selected.
                    While (I0 <= CmbBatchNo.Items.Count - 1)
                        CmbBatchNo.SelectedIndex = I0
                        If Trim(TxtBarcode.Text) = Trim(CmbBatchNo.Text) Then CmbBatchNo.Text = Trim(TxtBarcode.Text) : Exit While
                        I0 = I0 + 1
                    End While
                End If
            End If
            Dim SearchCriteria_Fundation As String = "", SearchCriteria3 As String = "", SearchCriteria4 As String
            ' With EPP or cash back on, only products in the listed categories pass the filter, so
            ' any other product ends with "Product Detail Not Found".
            If ChkBxUseEPP.Checked = True And Trim(_EPPDiscOnCatIds) <> "" Then SearchCriteria3 = " AND CatId In(" & Trim(_EPPDiscOnCatIds) & ")"
            SearchCriteria4 = ""
            If ChkBxUseCashBack.Checked = True And Trim(_CashBackEarnOnCatIds) <> "" Then SearchCriteria4 = " AND CatId In(" & Trim(_CashBackEarnOnCatIds) & ")"

            SearchCriteria2 = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "' AND BatchNo='" & Trim(CmbBatchNo.Text) & "'"
            SearchCriteria1 = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "'" & SearchCriteria3 & SearchCriteria4 & SearchCriteria_Fundation
            Search_Str = "ActiveStatus='Y' And ProdCode ='" & Trim(TxtProdCode.Text) & "'"
            ' A product type filter is applied only when one is chosen and its value is not "N".
            If CmbProductType.Items.Count > 0 And CmbProductType.Text <> "" And CmbProductType.SelectedValue <> "N" Then SearchCriteria1 = SearchCriteria1 & " AND ItemType='" & Trim(CmbProductType.SelectedValue) & "'"
            Str_Arry = Mstr_DS.Tables("M_ProductMaster").Select(SearchCriteria1)
            If UBound(Str_Arry) = -1 Then
                Message = "Product Detail Not Found!!!" : GoTo Error_Msg
            Else
                Dim fCatId As String = Str_Arry(RowI).Item("CatId")
                Dim F_CatId As String = "," & Str_Arry(RowI).Item("CatId") & ","
                ' Both lists are wrapped in commas so ids match whole: for the list "3,12",
                ' category 1 gives ",1," and is not found in ",3,12,".
                Dim CheckIf_OnlyCashItem As String = "," & Trim(_OnlyCashAllowOnCatIds) & ","
                If ChkBxUseCash.Checked = False And Trim(_OnlyCashAllowOnCatIds) <> "" Then
                    If CheckIf_OnlyCashItem.Contains(F_CatId) = True Then Message = "This Product Allowed Only For Cash Billing!!!" : GoTo Error_Msg
                End If
                TxtProdCode.Text = Str_Arry(RowI).Item("ProdId")
                TxtProdName.Text = Str_Arry(RowI).Item("ProductName")
                IsKit = Str_Arry(RowI).Item("IsCardIssue")
                IsDisc_OnComm = Str_Arry(RowI).Item("CalcKitRate")
                TxtHSNCode.Text = Str_Arry(RowI).Item("HSNCode")
                TxtUOM.Text = Str_Arry(RowI).Item("UOM")
                IsPinAllow = Str_Arry(RowI).Item("PinIssue")
                ' Pin products are allowed only on bill type "K", and bill type "K" accepts only
                ' pin products.
                If Trim(UCase(IsPinAllow)) = "Y" And (Trim(UCase(BillType_)) = "N" Or Trim(UCase(BillType_)) = "P") Then Message = "Kit(Pin) Product Not Allowed,Please Use Kit Bill Option." : Caption = "Please Check!!!" : GoTo Error_Msg
                If Trim(UCase(IsPinAllow)) = "N" And Trim(UCase(BillType_)) = "K" Then Message = "General Product Not Allowed,Please Use Product Bill Option." : Caption = "Please Check!!!" : GoTo Error_Msg
                IsKit_ = Trim(UCase(IsKit))
                ProdType_ = Trim(UCase(Str_Arry(RowI).Item("ProductType")))
                ' The IsCardIssue flag overrides the product type, forcing "K".
                If Trim(UCase(IsKit_)) = "Y" Then ProdType_ = "K"
                TaxType_ = Trim(Str_Arry(RowI).Item("TaxType"))
                BV = Str_Arry(RowI).Item("BV")
                CV = Str_Arry(RowI).Item("CV")
                PV = Str_Arry(RowI).Item("PV")
                RP = Str_Arry(RowI).Item("RP")
                CommssnPer = Str_Arry(RowI).Item("ProdCommssn")
                DisPer = Str_Arry(RowI).Item("Discount")
                IsDiscount = Str_Arry(RowI).Item("IsDiscount")
                PostDiscPer = Str_Arry(RowI).Item("VDiscount")
                Find_Item = Str_Arry(RowI).Item("FundPoint") : IsVocherProd_ = Str_Arry(RowI).Item("IsVProd")
                ' This tax type is provisional; it is replaced once the tax row and party state
                ' are compared.
                If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then TaxType_ = "E"
                If TaxType_ = "" Then TaxType_ = "CS"
                TaxType_ = UCase(TaxType_)
                If 1 = 1 Then
                    ' The batch row is found by product id and the batch shown in the combo, not
                    ' by the typed barcode.
                    Str_Arry = Mstr_DS.Tables("M_BarcodeMaster").Select(SearchCriteria2)
                Else
                    Str_Arry = Mstr_DS.Tables("M_BarcodeMaster").Select(SearchCriteria1)
                End If
                If UBound(Str_Arry) = -1 Then
                    Message = "Batch No./Barcode Not Found!!!" : GoTo Error_Msg
                Else
                    CurBarcodeRow = 0
                    ' In barcode mode every row of the batch is checked, so any expired row stops
                    ' the lookup, not only the scanned one.
                    If UCase(TxtSType.Text) = "B" Then
                        For I = 0 To UBound(Str_Arry)
                            BarcodeNo = Str_Arry(I).Item("Barcode")
                            IsExpired = Str_Arry(I).Item("IsExpired")
                            MfgDate = Str_Arry(I).Item("MfgDate")
                            ExpDate = Str_Arry(I).Item("ExpDate")
                            If UCase(Trim(IsExpired)) = "Y" Then
                                ' The dates are compared as yyyy-MM-dd strings, whose text order
                                ' matches date order.
                                If Format(ExpDate, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
                                    Message = "Batch has been Expired." & vbNewLine & " on dated: " & Format(ExpDate, "dd-MMM-yyyy") : Caption = "Expired!!! " : GoTo Error_Msg
                                End If
                            End If
                            ' The last row whose barcode matches the typed one wins; with no
                            ' match, row 0 is used.
                            If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(BarcodeNo)) Then CurBarcodeRow = I
                        Next I
                    End If
                    TxtBarcode.Text = Str_Arry(CurBarcodeRow).Item("Barcode")
                    TxtPurRate.Text = Str_Arry(CurBarcodeRow).Item("PRate")
                    MRP = Str_Arry(CurBarcodeRow).Item("MRP") : TxtMRP.Text = Val(MRP)
                    DP = Str_Arry(CurBarcodeRow).Item("DP")
                    DP_1 = Str_Arry(CurBarcodeRow).Item("DP1")
                    ' The batch row's values replace those read from the product row.
                    BV = Str_Arry(CurBarcodeRow).Item("BV")
                    CV = Str_Arry(CurBarcodeRow).Item("CV")
                    PV = Str_Arry(CurBarcodeRow).Item("PV")
                    RP = Str_Arry(CurBarcodeRow).Item("RP")
                    ' Preferred customers are priced at DP1 instead of DP.
                    If IsPreferCustomer = True Then DP = Val(DP_1)
                    If 3 = 2 Then DP = Val(MRP)

                    ' Bill type "P" zeroes BV and bill type "N" zeroes PV; other types keep both.
                    If Trim(UCase(BillType_)) = "P" Then
                        BV = 0
                    ElseIf Trim(UCase(BillType_)) = "N" Then
                        PV = 0
                    End If
                    ' A kit with CalcKitRate "N" gets a zero price, which later zeroes its tax and
                    ' skips the discount calculation.
                    If Trim(UCase(IsKit)) = "Y" And Trim(UCase(IsDisc_OnComm)) = "N" Then DP = 0
                    CommssnDisc_Amt = Val(DP)
                    TxtDP.Text = Val(DP)
                    Qty = 1
                    ' Qty is the amount passed to the stock check: 1 normally, 0 while the add
                    ' button shows "  A&DD".
                    If BtnAdd.Text = "  A&DD" Then Qty = 0
                    CheckBatchNo = Trim(TxtBarcode.Text)
                    If 1 = 1 Then CheckBatchNo = Trim(CmbBatchNo.Text)
                    ' If the stock check fails, the routine leaves through Exit Sub with quantity
                    ' 0, so the Error_Msg handling does not run.
                    If Not Check_CurrentStock(Val(Qty), Trim(TxtProdCode.Text), Trim(CheckBatchNo), Trim(SoldBy), Trim(TxtProdName.Text)) Then TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
                    Post_InvItems_Nos = "1"
                    Str_Arry = Mstr_DS.Tables("M_TaxMaster").Select(Search_Str)
                    If UBound(Str_Arry) = -1 Then
                        Message = "Tax Not Registered!!!" : GoTo Error_Msg
                    Else
                        ' A party with no state code is treated as being in the seller's state,
                        ' which gives the "CS" split.
                        If Val(Res_PartyStateCode) = 0 Then Res_PartyStateCode = Val(VatSt_Code)
                        ' For a same-state party both STax and CSTTax apply as type "CS";
                        ' otherwise VATTax alone applies as type "I" and CSTTax keeps its initial
                        ' 0.
                        If Val(Res_PartyStateCode) = Val(VatSt_Code) Or 1 = 2 Then
                            TaxType_ = "CS" : STax = Str_Arry(RowI).Item("STax") : CSTTax = Str_Arry(RowI).Item("CSTTax")
                        Else
                            STax = Str_Arry(RowI).Item("VATTax")
                            TaxType_ = "I"
                        End If
                        ' A seller whose allowed invoice type is "S" bills tax-exempt, type "E",
                        ' whatever the states.
                        If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then STax = 0 : CSTTax = 0 : TaxType_ = "E"
                        TxtBV.Text = Val(BV) : TxtCV.Text = Val(CV) : TxtPV.Text = Val(PV) : TxtRP.Text = Val(RP)
                        ' A zero or negative price carries no tax.
                        If Val(DP) <= 0 Then STax = 0 : CSTTax = 0
                        If TaxType_ = "CS" Then
                            TxtTaxPer.Text = Val(STax) : TxtCGSTPer.Text = Val(CSTTax)
                        Else
                            TxtIGSTPer.Text = Val(STax)
                        End If

                        TxtFPoint.Text = Val(Find_Item) : TxtVDiscount.Text = Val(PostDiscPer) : TxtTaxType.Text = Trim(UCase(TaxType_))
                        TxtQty.Text = Val(Post_InvItems_Nos) : TxtDP1.Text = Val(DP_1)
                        CommssnDisc_Amt = Val(DP)
                        If 1 = 2 And Val(CommssnPer) > 0 Then
                            CommssnDisc_Amt = Round(Val(DP) * Val(CommssnPer) / 100, 2) : TxtCommssnAmt.Text = Round(Val(CommssnDisc_Amt), 2)
                            TxtCommssn.Text = Val(CommssnPer)
                        Else
                            TxtCommssn.Text = 0
                        End If
                        ' The tax-inclusive price is turned into its taxable value: DP 118 with
                        ' STax 9 and CSTTax 9 gives 118 × 100 / 118 = 100.
                        TaxableDP = Val(CommssnDisc_Amt) * 100 / (100 + (Val(STax) + Val(CSTTax)))
                        If Val(TaxableDP) > 0 Then
                            Dim Split_DiscCalc As String = "", C_RR As Double = 0, Disc_Arry() As String
                            ' The helper returns a semicolon-separated string whose four parts are
                            ' read by position as discount percent, discount amount, the value for
                            ' TxtCmmssnAsTDisc and the value for TxtCommssnOn.
                            Split_DiscCalc = Calc_ProdCommssnAsTDisc_OR_TDisc("R", Trim(TxtProdCode.Text), Val(GroupId_PinPoint), Val(TaxableDP), Val(DisPer), Trim(IsKit_))
                            Disc_Arry = Split_DiscCalc.Split(";")
                            DisPer = Disc_Arry(0) : Discount = Disc_Arry(1) : TxtCmmssnAsTDisc.Text = Disc_Arry(2) : TxtCommssnOn.Text = Disc_Arry(3)
                            TxtDiscPer.Text = Val(DisPer) : TxtDiscAmt.Text = Val(Discount)
                            ' When the helper returns "A", the discount base goes back to the
                            ' tax-inclusive price instead of the taxable value.
                            If Trim(TxtCommssnOn.Text) = "A" Then TaxableDP = CommssnDisc_Amt
                        End If
                        ' The discount is subtracted only when it does not exceed the taxable
                        ' value: 100 less 5 gives 95, but a discount of 120 leaves 100 unchanged.
                        If Val(TaxableDP) >= Val(Discount) Then TaxableDP = Round(Val(TaxableDP) - Val(Discount), 2)
                        Post_InvItems_Nos = 0
                        Post_InvItems_Nos = 1
                        TxtTaxExcldDP.Text = Val(TaxableDP)
                    End If
                End If
            End If
' The label is reached either through GoTo with a message or by falling through after a successful
' lookup with Message still empty.
Error_Msg:
            If Trim(Message) <> "" Then
                ' The detail fields are cleared so that a rejected product cannot be added with
                ' partly filled values.
                MsgBox(Message, MsgBoxStyle.Critical, Caption) : Clear_ProdDtl()
                If TxtSType.Text = "B" Then TxtBarcode.SelectAll() : TxtBarcode.Focus() Else TxtProdName.SelectAll() : TxtProdName.Focus()
            Else
                TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
            End If
        Catch ex As Exception
            ' A field that cannot convert to its variable's type, such as a null, lands here; only
            ' the exception text is shown, and the detail fields are neither cleared nor
            ' refocused.
            MsgBox(ex.Message)

        End Try
    End Sub
End Class
