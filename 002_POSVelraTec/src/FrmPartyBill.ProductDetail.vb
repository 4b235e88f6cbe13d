' Looks up one product for the party bill in the cached master tables and fills the entry fields
' with its rates, points, tax and discount. Control runs in one pass. A barcode is resolved to a
' product id, and the product row is checked against the kit or product bill type. A batch row is
' chosen and checked for expiry in barcode mode. The DP is reduced by party group commission and
' extra discount, and stock is checked. The tax row then decides the tax type, and the
' tax-exclusive rate and discount are worked out. Each failure sets PrnMsg and jumps to Exit_Sub,
' which shows it, clears the entry and refocuses. The form-level InvoiceType_, IsKit_, ProdType_,
' TaxType_ and BillOn_ are set here for later code to read.
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' With Search_ByBarcode the text in TxtBarcode is first turned into a product id; otherwise
    ''' TxtProdCode is used as it stands. Fill_Batch reloads CmbBatchNo for that product before the
    ''' batch lookup.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, Optional ByVal Fill_Batch As Boolean = True)
        Dim Prod_Cd As String
        Dim MRow As Double, MRow3 As Double, MRow2 As Int16, Idx As Integer
        Dim MRP As Double = "0", Qty As String = "0"
        Dim IsDiscount As String = "N", IsDisplay_DiscCommssn As String = "N", IsKit As String = "N", IsCardIssue As String = "N", CalcKitRate As String = "Y", BillType_ As String = "", PinIssue As String = "N"
        Dim TaxType As String, Tax_Cd As Double, TQty As Double, CST_Per As String, SoldByStateCode_ As String
        Dim BV As Double, PV As Double, RP As Double, DP As Double, BatchRate As Double, PartyCommssn As Double, CV As Double, Disc_Commssn_AsT_D As Double
        Dim Disc As Double, FPoint As Double, VDisc As Double, BillStateCode As Double
        Dim BCd As String, Is_Exp As String, PrnMsg As String, BlankData_Str As String
        Dim MfgDt As DateTime, ExpDt As DateTime
        Dim Filt As String, Filt1 As String, Filt_Barcode As String, BarCodeFilter As String
        Dim Rows As DataRow()
        Dim Values() As String

        ' An invoice type of "S" later forces tax type "E" with zero tax percentages, whatever the
        ' states are.
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue))

        Filt1 = ""
        MRow = 0
        MRow3 = 0
        Tax_Cd = 0.0#
        Filt_Barcode = ""
        BarCodeFilter = ""
        Prod_Cd = ""
        PrnMsg = ""
        BCd = ""
        TaxType_ = ""
        TaxType = ""
        BlankData_Str = "Blank!!!"
        BV = 0 : CV = 0.0# : PV = 0.0# : RP = 0.0#

        PartyCommssn = 0.0#
        BillStateCode = 0
        DP = 0.0#
        TQty = 0
        BatchRate = 0.0# : Disc = 0

        Disc_Commssn_AsT_D = 0.0#
        FPoint = 0
        VDisc = 0.0#
        SoldByStateCode_ = 0
        CST_Per = 0

        ' The seller's state code is held as a number so it can be compared with the party's state
        ' to pick same-state or inter-state tax.
        SoldByStateCode_ = Val(SoldByStateCode)

        '************************** Reset  ************************
        IsKit_ = "N"     ' No= General Product; Yes= Kit Component Cmpt
        ProdType_ = "P"
        '*********************************************************
        BillType_ = Trim(UCase(CmbBillType.SelectedValue))
        PartyState_TaxPer_ = 0.0#
        Filt = ""
        Try

            BillStateCode = Val(TxtPartyStateCode.Text)

            ' In barcode mode an empty barcode stops at once with a message, before any table is
            ' read.
            If (Trim(TxtBarcode.Text) = "") And UCase(TxtSType.Text) = "B" Then
                PrnMsg = "Please Enter Barcode."
            Else
                If Search_ByBarcode = True Then
                    BarCodeFilter = "ActiveStatus='Y' And Barcode='" & Trim(TxtBarcode.Text) & "'"
                    Rows = Mstr_DS.Tables("M_BarcodeMaster").Select(BarCodeFilter)
                    If UBound(Rows) = -1 Then
                        PrnMsg = "Barcode Not Found!!!"
                        GoTo Exit_Sub
                    Else
                        ' MRow stays 0 throughout, so the first matching row of every lookup is
                        ' the one used.
                        Prod_Cd = Rows(MRow)("ProdId")
                        TxtProdCode.Text = Prod_Cd
                    End If
                End If

                If Fill_Batch = True Then
                    Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E", False, Nothing)
                    If Search_ByBarcode = True And CmbBatchNo.Items.Count > 0 Then
                        Idx = 0
                        ' Each batch item is selected in turn and the loop stops on the one whose
                        ' text equals the barcode. If none matches, the last item is left
                        ' selected.
                        For Idx = 0 To CmbBatchNo.Items.Count - 1
                            CmbBatchNo.SelectedIndex = Idx
                            If Trim(TxtBarcode.Text) = Trim(CmbBatchNo.Text) Then
                                CmbBatchNo.Text = Trim(TxtBarcode.Text)
                                Exit For
                            End If
                        Next
                    End If
                End If
                ' Filt finds the batch row in M_BarcodeMaster, Filt1 the product row in
                ' M_ProductMaster, and Filt_Barcode the tax row in M_TaxMaster, which is keyed on
                ' ProdCode.
                Filt = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "' AND BatchNo='" & Trim(CmbBatchNo.Text) & "'"
                Filt1 = "ActiveStatus='Y' And ProdId ='" & Trim(TxtProdCode.Text) & "'"
                Filt_Barcode = "ActiveStatus='Y' And ProdCode ='" & Trim(TxtProdCode.Text) & "'"

                ' The item type narrows the product search only when a type other than "N" is
                ' chosen.
                If CmbProductType.Items.Count > 0 And CmbProductType.Text <> "" And CmbProductType.SelectedValue <> "N" Then
                    Filt1 = Filt1 & " AND ItemType='" & Trim(CmbProductType.SelectedValue) & "'"
                End If

                Rows = Mstr_DS.Tables("M_ProductMaster").Select(Filt1)
                If UBound(Rows) = -1 Then
                    PrnMsg = "Product Detail Not Found!!!"
                    GoTo Exit_Sub
                Else
                    TxtProdCode.Text = Rows(MRow)("ProdId")
                    TxtProdName.Text = Rows(MRow)("ProductName")
                    IsCardIssue = Rows(MRow)("IsCardIssue")
                    CalcKitRate = Rows(MRow)("CalcKitRate")

                    TxtHSNCode.Text = Rows(MRow)("HSNCode")
                    TxtUOM.Text = Rows(MRow)("UOM")
                    PinIssue = Rows(MRow)("PinIssue")
                    ' Pin-issue products are accepted only on a kit bill ("K") and other products
                    ' only on a product bill ("N"); a mismatch aborts with "Please Check!!!" as
                    ' the caption.
                    If Trim(UCase(PinIssue)) = "Y" And Trim(UCase(BillType_)) = "N" Then
                        PrnMsg = "Kit(Pin) Product Not Allowed,Please Use Kit Bill Option."
                        BlankData_Str = "Please Check!!!"
                        GoTo Exit_Sub
                    ElseIf Trim(UCase(PinIssue)) = "N" And Trim(UCase(BillType_)) = "K" Then
                        PrnMsg = "General Product Not Allowed,Please Use Product Bill Option."
                        BlankData_Str = "Please Check!!!"
                        GoTo Exit_Sub
                    End If

                    ' A card-issue product is treated as a kit, which sets ProdType_ to "K" and
                    ' later blocks the party group commission.
                    IsKit_ = Trim(UCase(IsCardIssue))


                    ProdType_ = Trim(UCase(Rows(MRow)("ProductType")))

                    If (Trim(UCase(IsKit_)) = "Y") Then ProdType_ = "K"
                    TaxType_ = Trim(Rows(MRow)("TaxType"))

                    BV = Rows(MRow)("BV")
                    CV = Rows(MRow)("CV")
                    PV = Rows(MRow)("PV")
                    RP = Rows(MRow)("RP")
                    PartyCommssn = Rows(MRow)("ProdCommssn")

                    Disc = Rows(MRow)("Discount")
                    IsDiscount = Rows(MRow)("IsDiscount")
                    VDisc = Rows(MRow)("VDiscount")
                    FPoint = Rows(MRow)("FundPoint")
                    ' These tax types are provisional; the state comparison against the tax master
                    ' below sets TaxType_ again.
                    If (Trim(UCase(InvoiceType_)) = "S") Then TaxType_ = "E"

                    If (TaxType_ = "") Then TaxType_ = "CS"
                    TaxType_ = UCase(TaxType_)

                    If True Then
                        Rows = Mstr_DS.Tables("M_BarcodeMaster").Select(Filt)
                    Else
                        Rows = Mstr_DS.Tables("M_BarcodeMaster").Select(Filt1)
                    End If
                    If UBound(Rows) = -1 Then
                        PrnMsg = "Batch No./Barcode Not Found!!!"
                        GoTo Exit_Sub
                    Else
                        MRow2 = 0
                        ' In barcode mode every batch row is scanned. Any row flagged IsExpired
                        ' "Y" whose expiry is before ServerDate aborts the lookup, even if it is
                        ' not the scanned barcode. The yyyy-MM-dd strings compare in date order.
                        ' MRow2 ends on the last row matching the barcode, or stays 0.
                        If UCase(TxtSType.Text) = "B" Then
                            For MRow3 = 0 To UBound(Rows)
                                BCd = Rows(MRow3)("Barcode")
                                Is_Exp = Rows(MRow3)("IsExpired")
                                MfgDt = CDate(Rows(MRow3)("MfgDate"))
                                ExpDt = CDate(Rows(MRow3)("ExpDate"))
                                If UCase(Trim(Is_Exp)) = "Y" Then
                                    If Format(ExpDt, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
                                        PrnMsg = "Batch has been Expired."
                                        PrnMsg = PrnMsg & vbCrLf & " on dated: " & Format(ExpDt, "dd-MMM-yyyy")
                                        BlankData_Str = "Expired!!! "
                                        GoTo Exit_Sub
                                    End If
                                End If
                                If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(BCd)) Then
                                    MRow2 = MRow3
                                End If
                            Next

                        End If
                        ' The chosen batch row supplies the rates, and its BV, CV, PV and RP
                        ' replace the product master values read above.
                        TxtBarcode.Text = Rows(MRow2)("Barcode")
                        TxtPurRate.Text = Rows(MRow2)("PRate")
                        MRP = Rows(MRow2)("MRP")
                        TxtMRP.Text = Val(MRP)
                        DP = Rows(MRow2)("DP")

                        BV = Rows(MRow2)("BV")
                        CV = Rows(MRow2)("CV")
                        PV = Rows(MRow2)("PV")
                        RP = Rows(MRow2)("RP")

                        ' A card-issue product with CalcKitRate "N" is billed at DP 0, which later
                        ' also zeroes its tax.
                        If Trim(UCase(IsCardIssue)) = "Y" And Trim(UCase(CalcKitRate)) = "N" Then DP = 0

                        BillOn_ = "D"
                        LblDP.Text = LblDP.Tag
                        If (0 And Trim(UCase(CmbInvoiceType.SelectedValue)) = "S") Then
                            DP = Rows(MRow2)("PRate")
                            BillOn_ = "P"
                            LblDP.Text = "Pur.Rate"
                        End If
                        If (0) Then
                            DP = Val(MRP)
                            BillOn_ = "M"
                            LblDP.Text = "MRP"
                        End If

                        BatchRate = Val(DP)

                        ' The party group's commission comes from the first M_PartyDiscount row
                        ' fetched through MyWs.RetrData, or 0 if none. It is taken off DP only for
                        ' discount-enabled non-kit products, e.g. DP 200 at 10% gives 20 and DP
                        ' 180.
                        Dim Comsn_Grp_Cd As Int16 = Val(TxtPartyGroupId.Text)
                        Dim Party_Commssn1 As Double = 0.0#, Commssn_Amt As Double = 0.0#
                        Dim DS As DataSet = New DataSet
                        Sql = "Select GroupId,Commission From M_PartyDiscount Where GroupId='" & Val(Comsn_Grp_Cd) & "'"
                        MyWs.RetrData(DS, "GetCmssn", Sql, DsnName, UserName, Passw)
                        If DS.Tables("GetCmssn").Rows.Count > 0 Then Party_Commssn1 = DS.Tables("GetCmssn").Rows(0)("Commission")
                        If UCase(IsDiscount) = "Y" And Trim(UCase(IsKit_)) = "N" Then Commssn_Amt = DP * Party_Commssn1 / 100 : DP = DP - Commssn_Amt

                        ' The extra discount is subtracted after the group commission, and the
                        ' result is shown as the DP.
                        DP = DP - GetExtraDiscount(Trim(UCase(TxtProdCode.Text)))
                        TxtDP.Text = Val(DP)
                        Dim Check_Str As String = Trim(TxtBarcode.Text)
                        ' Stock is checked for one unit against the batch number. On failure the
                        ' quantity is set to 0 and the method returns without reaching Exit_Sub,
                        ' so the filled fields stay and no message is shown here.
                        If True Then Check_Str = Trim(CmbBatchNo.Text)
                        If Check_CurrentStock(Val(1), Trim(TxtProdCode.Text), Trim(Check_Str), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then
                            TxtQty.Text = 0
                            TxtQty.SelectAll()
                            TxtQty.Focus()
                            Exit Sub
                        End If


                        Qty = "1"


                        ' A product without a tax master row cannot be billed.
                        Rows = Mstr_DS.Tables("M_TaxMaster").Select(Filt_Barcode)
                        If UBound(Rows) = -1 Then
                            PrnMsg = "Tax Not Registered!!!" : GoTo Exit_Sub
                        Else
                            'Integral State

                            If Val(BillStateCode) = 0 Then BillStateCode = Val(SoldByStateCode)
                            ' A party state code of 0 falls back to the seller's. The same state
                            ' gives type "CS" with STax plus CSTTax; a different state gives "I"
                            ' with VATTax alone and CST_Per left at 0.
                            If Val(BillStateCode) = Val(SoldByStateCode_) Then
                                TaxType_ = "CS"
                                Tax_Cd = Rows(MRow)("STax")
                                CST_Per = Rows(MRow)("CSTTax")
                            Else
                                Tax_Cd = Rows(MRow)("VATTax")
                                TaxType_ = "I"
                            End If

                            If Trim(UCase(InvoiceType_)) = "S" Then
                                Tax_Cd = 0
                                CST_Per = 0
                                TaxType_ = "E"
                            End If
                            TxtBV.Text = Val(BV)
                            TxtCV.Text = Val(CV)
                            TxtPV.Text = Val(PV)
                            TxtRP.Text = Val(RP)

                            ' A zero or negative DP carries no tax, so a free kit line adds no
                            ' tax.
                            If Val(DP) <= 0 Then
                                Tax_Cd = 0 : CST_Per = 0
                            End If

                            ' Same-state tax fills the tax and CGST boxes, and inter-state tax
                            ' fills only the IGST box.
                            If TaxType_ = "CS" Then
                                TxtTaxPer.Text = Val(Tax_Cd)
                                TxtCGSTPer.Text = Val(CST_Per)
                            Else
                                TxtIGSTPer.Text = Val(Tax_Cd)
                            End If
                            TxtFPoint.Text = Val(FPoint)
                            TxtVDiscount.Text = Val(VDisc)
                            TxtTaxType.Text = Trim(UCase(TaxType_))

                            BatchRate = DP


                            ' With a positive product commission, the commission amount is shown
                            ' and BatchRate is the rate less it, as Calculate_AmountQtyWise takes
                            ' it. For example, DP 180 at 5% gives 9.00 and a rate of 171.
                            If 1 And Val(PartyCommssn) > 0 Then

                                TxtCommssnAmt.Text = System.Math.Round(Val(DP) * Val(PartyCommssn) / 100, 2)
                                BatchRate = Val(DP) - Val(TxtCommssnAmt.Text)
                                TxtCommssn.Text = Val(PartyCommssn)
                            Else
                                TxtCommssn.Text = 0
                            End If

                            ' TQty is the rate with tax taken out. For example, BatchRate 171 with
                            ' 9% + 9% gives 171 × 100 / 118 ≈ 144.92.
                            TQty = Val(BatchRate) * 100 / (100 + (Val(Tax_Cd) + Val(CST_Per)))
                            If Val(TQty) > 0 Then
                                Dim Commss As String = "", Disc_Analysed As Double = 0.0
                                ' The helper returns a semicolon-separated string: discount
                                ' percent, discount amount, commission-as-discount value and
                                ' commission basis. It is called only for a positive tax-exclusive
                                ' rate; otherwise the discount amount stays 0.
                                Commss = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), Val(TxtPartyGroupId.Text), Val(TQty), Val(Disc), Trim(IsKit_))
                                Values = Commss.Split(";")
                                Disc = Values(0) : Disc_Commssn_AsT_D = Values(1)
                                TxtCmmssnAsTDisc.Text = Values(2) : TxtCommssnOn.Text = Values(3)
                                TxtDiscPer.Text = Val(Disc) : TxtDiscAmt.Text = Val(Disc_Commssn_AsT_D)
                            End If

                            ' The discount amount is taken off only when it does not exceed the
                            ' rate, so TQty never goes negative. For example, 200 against 144.92
                            ' is skipped and the rate stays unchanged.
                            If Val(TQty) >= Val(Disc_Commssn_AsT_D) Then TQty = System.Math.Round(Val(TQty) - Val(Disc_Commssn_AsT_D), 2)

                            TxtTaxExcldDP.Text = Val(TQty)

                            Qty = 0

                            Qty = 1
                            TxtQty.Text = Val(Qty)
                        End If
                    End If
                End If
            End If

' Both the GoTo jumps and a successful run reach this label, and an empty PrnMsg is what marks
' success.
Exit_Sub:
            If Trim(PrnMsg) <> "" Then
                ' BlankData_Str is the message box caption, so it names the kind of failure
                ' ("Blank!!!", "Please Check!!!" or "Expired!!!").
                MsgBox(PrnMsg, MsgBoxStyle.Critical, BlankData_Str)
                Clear_ProdDtl()
                ' After a failure, focus goes back to the field the user searches by, barcode or
                ' product name.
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
        Catch Exc As Exception
            ' Unexpected errors are shown and the partial entry is cleared.
            MsgBox(Exc.Message)
            Clear_ProdDtl()
        End Try
    End Sub

End Class
