' Looks up a product for the repurchase bill's entry row, either from a scanned barcode or from
' the code already in TxtProdCode, and checks it against the billing rules. If it passes, the row
' is filled with the batch's rates, points, tax percentages and a tax-excluded net rate. Data
' comes from in-memory tables in Mstr_DS: M_BarcodeMaster maps a barcode to a product and batch,
' M_ProductMaster supplies product attributes, and M_TaxMaster supplies tax rates. Along the way
' it sets the form-level fields InvoiceType_, IsKit_, ProdType_, TaxType_ and IsVocherProd_. Every
' rule failure jumps to one label that shows the message, clears the row and refocuses the search
' box; on success focus moves to quantity.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Get Product Details"
    ''' <summary>
    ''' Search_ByBarcode first turns TxtBarcode into a product code; when false, TxtProdCode is used
    ''' as it stands. Fill_Batch passes the product to Fill_BatchCombo with CmbBatchNo before the
    ''' batch row is looked up, so the batch filter below reads whatever CmbBatchNo holds
    ''' afterwards.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, Optional ByVal Fill_Batch As Boolean = True)
        Dim Dr() As DataRow, Str As String, Str2 As String, StrSearch As String, StrProd As String, StrTax As String, StrBatch As String
        ' Sv_ProdId stays 0 and serves as the row index into each Select result, so product, tax
        ' and first-barcode values come from the first matching row.
        Dim Sv_ProdId As Double, DoWhile As Double, MRP As Double = "0", c_Qty As String = "0"
        Dim I_DiscOn As String = "N", IsCardIssue As String = "N", CalcKitRate As String = "Y", InvType As String = "", PinIssue As String = "N"
        Dim BV As Double, CV As Double, PV As Double, RP As Double, DP As Double, DP1 As String
        Dim STax As Double, CST As String, Tax_Str As String, Tax_Id As String, UOMId As String, PartyStateId As Double
        Dim Commssn As Double, TaxExcldDP As Double, TaxExcldMRP As Double, Batchwise_Disc As Double, AsTCTDRec As Double, FPoint As Double, VDiscount As Double
        Dim BatchNo As String, Sv_BatchNo As String, IsExpired As String, EffDate As Date, ExpDate As Date, StockMode As Double
        Dim TmpProdId As String, CommssnOn As String, GroupId As String, Only_CashAllow_CatId As String, CashAllowCatIds As String
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue))
        StrProd = ""
        Sv_ProdId = 0
        DoWhile = 0
        STax = 0
        StrTax = ""
        StrSearch = ""
        Tax_Id = ""
        Str = ""
        BatchNo = ""
        TaxType_ = ""
        UOMId = ""
        Str2 = "Blank!!!"
        BV = 0
        CV = 0
        PV = 0
        RP = 0
        Commssn = 0
        PartyStateId = 0
        DP = 0
        TaxExcldMRP = 0
        TaxExcldDP = 0
        Batchwise_Disc = 0
        AsTCTDRec = 0
        FPoint = 0
        VDiscount = 0
        DP1 = 0
        Tax_Str = 0
        CST = 0
        ' Tax_Str ends up holding the seller's state id, which the tax step compares with the
        ' party's state to choose intra-state or inter-state tax.
        Tax_Str = Val(SoldByWebStateId)

        '### Check PreFix for IsVocherProd,IsKit,ProdType
        IsVocherProd_ = "N"
        IsKit_ = "N"
        ProdType_ = "P"
        '####
        InvType = Trim(UCase(CmbBillType.SelectedValue))
        StrBatch = ""
        Try
            PartyStateId = Val(TxtPartyStateCode.Text)
            ' A blank barcode is rejected only in barcode search mode ("B"); in other modes the
            ' lookup goes ahead on the product code.
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                Str = "Please Enter Barcode."
            Else
                If Search_ByBarcode = True Then
                    ' The filter strings are DataTable.Select expressions built by joining text
                    ' box values inside single quotes.
                    StrSearch = "ActiveStatus='" & "Y" & "' And Barcode='" & Trim(TxtBarcode.Text) & "'"
                    Dr = Mstr_DS.Tables("M_BarcodeMaster").Select(StrSearch)
                    If UBound(Dr) = -1 Then
                        Str = "Barcode Not Found!!!"
                        GoTo ShowMsg
                    Else
                        ' Tax_Id briefly holds the ProdId of the first active row for this
                        ' barcode, which is then copied into TxtProdCode.
                        Tax_Id = Dr(Sv_ProdId)("ProdId")
                        TxtProdCode.Text = Tax_Id
                    End If
                End If
                If Fill_Batch = True Then
                    Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E", False, Nothing)

                    ' Selects each batch item in turn until its text equals the scanned barcode;
                    ' if none match, the loop ends with the last item still selected.
                    If Search_ByBarcode = True And CmbBatchNo.Items.Count > 0 Then
                        For RowIdx As Integer = 0 To CmbBatchNo.Items.Count - 1
                            CmbBatchNo.SelectedIndex = RowIdx
                            If Trim(TxtBarcode.Text) = Trim(CmbBatchNo.Text) Then
                                CmbBatchNo.Text = Trim(TxtBarcode.Text)
                                Exit For
                            End If
                        Next
                    End If
                End If
                TmpProdId = ""
                ' With EPP or cash-back ticked and a category list configured, the product filter
                ' is narrowed to those categories, so a product outside them ends in "Product
                ' Detail Not Found".
                If ChkBxUseEPP.Checked = True And Trim(_EPPDiscOnCatIds) <> "" Then
                    TmpProdId = " AND CatId In(" & Trim(_EPPDiscOnCatIds) & ")"

                End If
                CommssnOn = ""
                If ChkBxUseCashBack.Checked = True And Trim(_CashBackEarnOnCatIds) <> "" Then
                    CommssnOn = " AND CatId In(" & Trim(_CashBackEarnOnCatIds) & ")"
                End If

                ' The batch filter matches the selected batch text against BatchNo, and the tax
                ' filter keys on the ProdCode column, not ProdId.
                StrBatch = "ActiveStatus='" & "Y" & "' And ProdId ='" & Trim(TxtProdCode.Text) & "' AND BatchNo='" & Trim(CmbBatchNo.Text) & "'"
                StrProd = "ActiveStatus='" & "Y" & "' And ProdId ='" & Trim(TxtProdCode.Text) & "'" & TmpProdId & "" & CommssnOn & ""
                StrTax = "ActiveStatus='" & "Y" & "' And ProdCode ='" & Trim(TxtProdCode.Text) & "'"
                If CmbProductType.Items.Count > 0 And CmbProductType.Text <> "" And CmbProductType.SelectedValue <> "N" Then
                End If
                Dr = Mstr_DS.Tables("M_ProductMaster").Select(StrProd)
                If UBound(Dr) = -1 Then
                    Str = "Product Detail Not Found!!!"
                    GoTo ShowMsg
                Else
                    GroupId = Dr(Sv_ProdId)("CatId")
                    ' Searching string for Only Cash Allowed Cat ids
                    Only_CashAllow_CatId = "," & Dr(Sv_ProdId)("CatId") & ","
                    CashAllowCatIds = "," & Trim(_OnlyCashAllowOnCatIds) & ","
                    ' The cash-only rule applies only when the cash option is unticked and a
                    ' cash-only category list exists.
                    If ChkBxUseCash.Checked = False And Trim(_OnlyCashAllowOnCatIds) <> "" Then
                        If CashAllowCatIds.Contains(Only_CashAllow_CatId) = True Then
                            Str = "This Product Allowed Only For Cash Billing!!!"
                            GoTo ShowMsg
                        End If
                    End If

                    TxtProdCode.Text = Dr(Sv_ProdId)("ProdId")
                    TxtProdName.Text = Dr(Sv_ProdId)("ProductName")
                    IsCardIssue = Dr(Sv_ProdId)("IsCardIssue")
                    CalcKitRate = Dr(Sv_ProdId)("CalcKitRate")
                    TxtHSNCode.Text = Dr(Sv_ProdId)("HSNCode")
                    TxtUOM.Text = Dr(Sv_ProdId)("UOM")
                    PinIssue = Dr(Sv_ProdId)("PinIssue")
                    ' Pin-issue products need bill type "K", and products without pin issue are
                    ' refused on a "K" bill, so kit bills and product bills never mix.
                    If Trim(UCase(PinIssue)) = "Y" And Trim(UCase(InvType)) = "N" Then
                        Str = "Kit(Pin) Product Not Allowed,Please Use Kit Bill Option."
                        Str2 = "Please Check!!!"
                        GoTo ShowMsg
                    End If
                    If Trim(UCase(PinIssue)) = "N" And Trim(UCase(InvType)) = "K" Then
                        Str = "General Product Not Allowed,Please Use Product Bill Option."
                        Str2 = "Please Check!!!"
                        GoTo ShowMsg
                    End If


                    ' IsCardIssue "Y" marks a kit and overrides the product's own ProductType with
                    ' "K".
                    IsKit_ = Trim(UCase(IsCardIssue))
                    ProdType_ = Trim(UCase(Dr(Sv_ProdId)("ProductType")))
                    If Trim(UCase(IsKit_)) = "Y" Then
                        ProdType_ = "K"
                    End If
                    TaxType_ = Trim(Dr(Sv_ProdId)("TaxType"))
                    BV = Dr(Sv_ProdId)("BV")
                    CV = Dr(Sv_ProdId)("CV")
                    PV = Dr(Sv_ProdId)("PV")
                    RP = Dr(Sv_ProdId)("RP")
                    Commssn = Dr(Sv_ProdId)("ProdCommssn")
                    Batchwise_Disc = Dr(Sv_ProdId)("Discount")
                    I_DiscOn = Dr(Sv_ProdId)("IsDiscount")
                    VDiscount = Dr(Sv_ProdId)("VDiscount")
                    FPoint = Dr(Sv_ProdId)("FundPoint")
                    IsVocherProd_ = Dr(Sv_ProdId)("IsVProd")
                    ' The TaxType_ set here is provisional; the tax step below sets it again from
                    ' the state comparison, and invoice type "S" forces "E" there as well.
                    If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
                        TaxType_ = "E"
                    End If

                    If TaxType_ = "" Then
                        TaxType_ = "CS"
                    End If
                    TaxType_ = UCase(TaxType_)
                    If True Then
                        Dr = Mstr_DS.Tables("M_BarcodeMaster").Select(StrBatch)
                    Else
                        Dr = Mstr_DS.Tables("M_BarcodeMaster").Select(StrProd)
                    End If
                    If UBound(Dr) = -1 Then
                        Str = "Batch No./Barcode Not Found!!!"
                        GoTo ShowMsg
                    Else
                        Dim SelRow As Short = 0
                        ' In barcode mode every matching row is checked. Dates are compared as
                        ' yyyy-MM-dd strings, so text order equals date order, and an expired flag
                        ' on any matched row stops the lookup. SelRow becomes the row whose
                        ' Barcode equals the typed text and otherwise stays 0.
                        If UCase(TxtSType.Text) = "B" Then
                            For DoWhile = 0 To UBound(Dr)
                                BatchNo = Dr(DoWhile)("Barcode")

                                IsExpired = Dr(DoWhile)("IsExpired")

                                EffDate = Dr(DoWhile)("MfgDate")
                                ExpDate = Dr(DoWhile)("ExpDate")

                                If UCase(Trim(IsExpired)) = "Y" Then
                                    If Format(ExpDate, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
                                        Str = "Batch has been Expired."
                                        Str = Str & vbCrLf & " on dated: " & Format(ExpDate, "dd-MMM-yyyy")
                                        Str2 = "Expired!!! "
                                        GoTo ShowMsg
                                    End If
                                End If
                                If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(BatchNo)) Then
                                    SelRow = DoWhile
                                End If
                            Next
                        End If
                        ' Rates from the chosen batch row replace the product-level BV, CV, PV and
                        ' RP read earlier.
                        TxtBarcode.Text = Dr(SelRow)("Barcode")
                        TxtPurRate.Text = Dr(SelRow)("PRate")
                        MRP = Dr(SelRow)("MRP")
                        TxtMRP.Text = Val(MRP)
                        DP = Dr(SelRow)("DP")
                        DP1 = Dr(SelRow)("DP1")
                        BV = Dr(SelRow)("BV")
                        CV = Dr(SelRow)("CV")
                        PV = Dr(SelRow)("PV")
                        RP = Dr(SelRow)("RP")
                        ' Preferred customers are billed at DP1 instead of DP.
                        If IsPreferCustomer = True Then
                            DP = Val(DP1)
                        End If
                        If False Then : DP = Val(MRP)
                        End If
                        ' Kit products marked not to calculate kit rate are priced at zero, which
                        ' later also zeroes their tax.
                        If Trim(UCase(IsCardIssue)) = "Y" And Trim(UCase(CalcKitRate)) = "N" Then
                            DP = 0
                        End If
                        TaxExcldDP = Val(DP)

                        TxtDP.Text = Val(DP)

                        ' StockMode is 0 when the add button shows its add caption and 1
                        ' otherwise, and it is passed to Check_CurrentStock.
                        StockMode = 1

                        If BtnAdd.Text = "  A&DD" Then
                            StockMode = 0
                        End If
                        Sv_BatchNo = Trim(TxtBarcode.Text)
                        If True Then
                            Sv_BatchNo = Trim(CmbBatchNo.Text)
                        End If

                        ' When the stock check fails, quantity is set to 0 and the method returns
                        ' without reaching the message label.
                        If Not Check_CurrentStock(Val(StockMode), Trim(TxtProdCode.Text), Trim(Sv_BatchNo), Trim(SoldBy), Trim(TxtProdName.Text)) Then
                            TxtQty.Text = 0
                            TxtQty.SelectAll()
                            TxtQty.Focus()
                            Exit Sub
                        End If
                        c_Qty = "1"
                        Dr = Mstr_DS.Tables("M_TaxMaster").Select(StrTax)
                        If (UBound(Dr) = -1) Then
                            Str = "Tax Not Registered!!!"
                            GoTo ShowMsg
                        Else
                            ' A party without a state defaults to the seller's state, so the bill
                            ' is taxed intra-state. For example, party 0 against seller 5 becomes
                            ' 5, giving "CS" with STax and CSTTax, while party 7 against seller 5
                            ' gives "I" with VATTax.
                            If Val(PartyStateId) = 0 Then PartyStateId = Val(Tax_Str)
                            If Val(PartyStateId) = Val(Tax_Str) Or False Then
                                TaxType_ = "CS"
                                STax = Dr(Sv_ProdId)("STax")
                                CST = Dr(Sv_ProdId)("CSTTax")
                            Else
                                STax = Dr(Sv_ProdId)("VATTax")
                                TaxType_ = "I"
                            End If
                            If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
                                STax = 0
                                CST = 0
                                TaxType_ = "E"
                            End If

                            TxtBV.Text = Val(BV)
                            TxtCV.Text = Val(CV)
                            TxtPV.Text = Val(PV)
                            TxtRP.Text = Val(RP)
                            ' A line with no positive price carries no tax.
                            If Val(DP) <= 0 Then
                                STax = 0
                                CST = 0
                            End If

                            ' For "CS" the two component rates go to TxtTaxPer and TxtCGSTPer; any
                            ' other type shows the single rate in TxtIGSTPer. CST keeps its
                            ' initial 0 outside the "CS" branch.
                            If TaxType_ = "CS" Then

                                TxtTaxPer.Text = Val(STax)
                                TxtCGSTPer.Text = Val(CST)
                            Else
                                TxtIGSTPer.Text = Val(STax)
                            End If
                            TxtFPoint.Text = Val(FPoint)
                            TxtVDiscount.Text = Val(VDiscount)
                            TxtTaxType.Text = Trim(UCase(TaxType_))
                            TxtQty.Text = Val(c_Qty)

                            TxtDP1.Text = Val(DP1)
                            TaxExcldDP = Val(DP)
                            If False And Val(Commssn) > 0 Then
                                TaxExcldDP = Math.Round(Val(DP) * Val(Commssn) / 100, 2)
                                TxtCommssnAmt.Text = Math.Round(Val(TaxExcldDP), 2)
                                TxtCommssn.Text = Val(Commssn)
                            Else : TxtCommssn.Text = 0
                            End If
                            ' Takes the tax back out of the inclusive price. For example, DP 118
                            ' with STax 9 and CST 9 gives 118 × 100 / 118 = 100, and for "I", DP
                            ' 112 with STax 12 gives 100.
                            TaxExcldMRP = Val(TaxExcldDP) * 100 / (100 + (Val(STax) + Val(CST)))
                            ' Check For Comm. As T. Disc. 
                            If Val(TaxExcldMRP) > 0 Then
                                Dim StrT As String = ""
                                Dim T As Double = 0
                                '========== Calculate Commission as T.Discount================================================
                                StrT = Calc_ProdCommssnAsTDisc_OR_TDisc("R", Trim(TxtProdCode.Text), Val(GroupId_PinPoint), Val(TaxExcldMRP), Val(Batchwise_Disc), Trim(IsKit_))
                                Dim ArrStrT() As String = StrT.Split(";")
                                Batchwise_Disc = ArrStrT(0)
                                AsTCTDRec = ArrStrT(1)
                                TxtCmmssnAsTDisc.Text = ArrStrT(2)
                                TxtCommssnOn.Text = ArrStrT(3)
                                TxtDiscPer.Text = Val(Batchwise_Disc)
                                TxtDiscAmt.Text = Val(AsTCTDRec)
                                ' Flag "A" bases the discount on the tax-inclusive price instead
                                ' of the tax-excluded one.
                                If Trim(TxtCommssnOn.Text) = "A" Then
                                    TaxExcldMRP = TaxExcldDP
                                End If
                            End If
                            ' The discount is subtracted only when it does not exceed the base, so
                            ' the net rate cannot go negative; for example, 100 with a discount of
                            ' 5 gives 95.
                            If Val(TaxExcldMRP) >= Val(AsTCTDRec) Then
                                TaxExcldMRP = Math.Round(Val(TaxExcldMRP) - Val(AsTCTDRec), 2)
                            End If
                            c_Qty = 0
                            c_Qty = 1
                            TxtTaxExcldDP.Text = Val(TaxExcldMRP)
                        End If
                    End If
                End If
            End If
' Str is empty only when no rule failed, so an empty Str means success and a filled Str means an
' error to report.
ShowMsg:
            If Not (Trim(Str) = "") Then
                MsgBox(Str, MsgBoxStyle.Critical, Str2)
                Clear_ProdDtl()
                If TxtSType.Text = "B" Then
                    TxtBarcode.SelectAll()
                    TxtBarcode.Focus()
                Else
                    TxtProdName.SelectAll()
                    TxtProdName.Focus()
                End If
            Else
                TxtQty.SelectAll()
                TxtQty.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
