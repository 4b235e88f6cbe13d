' Builds and maintains the product lines of the repurchase bill grid. Add_Product reads the entry
' boxes and merges the quantity into any existing line with the same product code and barcode. It
' then checks stock, takes tax out of the dealer price, applies the discount, and writes every
' amount column of the row. For a newly added row it also looks for an offer, and it always
' finishes by refreshing the totals through Display_InvoiceAmount. The grid handlers load a row
' back into the entry boxes on double-click or F3, or remove it on Ctrl+Delete, and the form-level
' fields i, ActiveRw and ActiveCls carry the current row between these methods.
Imports System.Math
Imports DevComponents.DotNetBar

Partial Public Class FrmRepurchaseBill
    Inherits Office2007Form

    ''' <summary>
    ''' Writes the product in the entry boxes to the grid; when ResetControl is True the entry boxes
    ''' are cleared through Clear_ProdDtl after the row is written.
    ''' </summary>
    Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)
        Dim TDBVal, TDBVal1 As Double

        Dim ClmIdx As Short = 0
        Dim RwIdx As Short = 0
        ' i is a form-level field, not a local; after the row is chosen it holds the index of the
        ' row being written, which the offer check below also receives.
        i = 0
        Dim BV, TBV, CV, TCV, PV, TPV, RPNt, TRPNt As Double
        Dim RPTmp, TRP As Double
        Dim DP, DP1, TDP, DiscAmt, TDiscAmt, DiscPer As Double
        Dim CommssnAmt, CommssnPer, TCommssnAmt, FPoint, TFPoint As Double
        Dim VDiscount, VdiscAmt As Double
        Dim TaxPer, TaxAmt, TCAmt As Double
        Dim IGSTPer, IGSTAmt As Double
        Dim TIGSTAmt As Double
        Dim QTY, NetAmt, TQTy, TNetAmt As Double
        Dim Arr() As String
        Dim Str_, Str_1 As String
        Dim TCGSTper, TCGSTAmt As Double
        Dim TIGSTper As Double
        Dim TTotalTaxAmt As Double
        Dim TTotalDisAmt As Double
        Dim TChrgAmt, TChrgPer, TTaxPer, TTaxAmt, TCmbOffer_TaxAmt As Double
        Dim TCmbOffer_TotalDisAmt, TCmbOffer_TChrgAmt, TCmbOffer_TDiscAmt, TCmbOffer_TCGSTAmt, TCmbOffer_TIGSTAmt, TCmbOffer_TTotalTaxAmt, TCmbOffer_TNetAmt As Double

        TaxType_ = ""
        BV = 0 : CV = 0 : PV = 0 : RPNt = 0 : TBV = 0 : TCV = 0 : TPV = 0 : TRP = 0 : CommssnPer = 0 : CommssnAmt = 0 : TaxAmt = 0 : VdiscAmt = 0 : VDiscount = 0 : TDBVal = 0
        TCGSTper = 0 : TCGSTAmt = 0 : TIGSTper = 0 : TIGSTAmt = 0 : FPoint = 0 : DP1 = 0 : DP = 0 : TDBVal1 = 0 : NetAmt = 0 : DiscPer = 0 : TaxPer = 0 : TNetAmt = 0 : TRPNt = 0 : TTotalTaxAmt = 0 : DiscAmt = 0

        ' A zero quantity passes this check and is later counted as 1.
        If LTrim(RTrim((TxtProdCode.Text))) = "" Or LTrim(RTrim(TxtProdName.Text)) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0 Then
            Exit Sub
        End If

        ' RwIdx is the last grid row, used later to decide whether an empty trailing row can be
        ' reused.
        RwIdx = GridData.Rows - 1

        DP1 = Val(TxtDP1.Text)
        TaxPer = Val(TxtTaxPer.Text)
        BV = Val(TxtBV.Text)
        CV = Val(TxtCV.Text)
        PV = Val(TxtPV.Text)
        RPNt = Val(TxtRP.Text)
        DiscPer = Val(TxtDiscPer.Text)
        DP = Val(TxtDP.Text)
        ' NetAmt holds the quantity, not a money amount, for the rest of the method.
        NetAmt = Val(TxtQty.Text)
        VDiscount = Val(TxtVDiscount.Text)
        CommssnPer = Val(TxtCommssn.Text)
        CommssnAmt = Val(TxtCommssnAmt.Text)
        FPoint = Val(TxtFPoint.Text)
        TaxType_ = LTrim(RTrim(UCase(TxtTaxType.Text)))
        TCGSTper = Val(TxtCGSTPer.Text)
        TCGSTAmt = Val(TxtCGSTAmt.Text)
        TIGSTper = Val(TxtIGSTPer.Text)
        TIGSTAmt = Val(TxtIGSTAmt.Text)

        ' A blank or zero quantity becomes 1.
        If NetAmt <= 0 Then
            NetAmt = 1
        End If

        ' Merges with an existing line: a row matching code and barcode whose column 33 is not "C"
        ' adds its quantity, so typing 3 for a row holding 2 gives NetAmt 5, and ClmIdx keeps the
        ' last such row to be overwritten.
        For i = 1 To GridData.Rows - 1
            If LTrim(RTrim(TxtProdCode.Text)) = LTrim(RTrim(GridData.Cell(i, ClmNo_ProdId).Text)) And LTrim(RTrim(TxtBarcode.Text)) = LTrim(RTrim(GridData.Cell(i, 7).Text)) And Not LTrim(RTrim(UCase(GridData.Cell(i, 33).Text))) = "C" Then
                i = i
                ClmIdx = i
                NetAmt = NetAmt + GridData.Cell(i, ClmNo_Qty).DoubleValue
            End If
        Next

        Str_ = LTrim(RTrim(TxtBarcode.Text))
        If True Then
            Str_ = LTrim(RTrim(CmbBatchNo.Text))
        End If
        ' Stock is checked against the merged total, keyed by the batch number; on failure the
        ' quantity box is reset to 0 and nothing is written.
        If Check_CurrentStock(Val(NetAmt), LTrim(RTrim(TxtProdCode.Text)), LTrim(RTrim(Str_)), LTrim(RTrim(SoldBy)), LTrim(RTrim(TxtProdName.Text))) = False Then
            TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus()
            Exit Sub
        End If

        ' Bill type "K" also needs card stock for the same total.
        If LTrim(RTrim(UCase(CmbBillType.SelectedValue))) = "K" Then
            If Check_CardStock(LTrim(RTrim(TxtProdCode.Text)), Val(NetAmt)) = False Then
                TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus()
                Exit Sub
            End If
        End If

        VdiscAmt = Val(DP)
        If 0 And Val(CommssnPer) > 0 Then
            VdiscAmt = Round(Val(DP) * Val(CommssnPer) / 100, 2)
            CommssnAmt = Round(Val(VdiscAmt) * Val(NetAmt), 2)
            VdiscAmt = Val(DP) - Val(VdiscAmt)
        End If

        ' Takes the combined tax out of the tax-inclusive dealer price: a price of 118 with rates
        ' adding to 18 gives 118 * 100 / 118 = 100.
        TDBVal = Val(VdiscAmt) * 100 / (100 + (Val(TaxPer) + Val(TCGSTper) + Val(TIGSTper)))
        TDBVal1 = TDBVal

        If Val(TDBVal1) > 0 Then
            Str_1 = ""
            TDiscAmt = 0
            ' The result is a semicolon list of discount percent, discount amount,
            ' commission-as-discount flag and commission basis; all four parts must be present or
            ' the indexing below fails.
            Str_1 = Calc_ProdCommssnAsTDisc_OR_TDisc("R", LTrim(RTrim(TxtProdCode.Text)), Val(GroupId_PinPoint), Val(TDBVal1), Val(DiscPer), LTrim(RTrim(IsKit_)))
            Arr = Str_1.Split(";")
            DiscPer = Arr(0) : DiscAmt = Arr(1) : TxtCmmssnAsTDisc.Text = Arr(2) : TxtCommssnOn.Text = Arr(3)
            TxtDiscPer.Text = Val(DiscPer) : TxtDiscAmt.Text = Val(DiscAmt)
            ' With basis "A" the discount is taken from the tax-inclusive price instead of the
            ' untaxed one.
            If LTrim(RTrim(TxtCommssnOn.Text)) = "A" Then
                TDBVal1 = VdiscAmt
            End If
        End If

        ' A discount larger than the unit value is not subtracted, although DiscAmt is still
        ' recorded on the row.
        If Val(TDBVal1) >= Val(DiscAmt) Then
            TDBVal1 = Round(Val(TDBVal1) - Val(DiscAmt), 2)
        End If

        ' For basis "A" the tax is taken out only after the discount: 118 less 10 is 108, and 108
        ' * 100 / 118 gives 91.53, against 100 - 10 = 90 in the other case.
        If LTrim(RTrim(TxtCommssnOn.Text)) = "A" Then
            TDBVal1 = Val(TDBVal1) * 100 / (100 + (Val(TaxPer) + Val(TCGSTper) + Val(TIGSTper)))
            TDBVal1 = Round(TDBVal1, 2)
        End If

        ' Each tax is worked out per unit on the discounted untaxed value, then multiplied by the
        ' quantity and rounded to 2 places.
        TaxAmt = Val(TDBVal1) * Val(TaxPer) / 100
        TaxAmt = Round(Val(TaxAmt) * Val(NetAmt), 2)
        DiscAmt = Round(Val(DiscAmt) * Val(NetAmt), 2)

        TCGSTAmt = Val(TDBVal1) * Val(TCGSTper) / 100
        TCGSTAmt = Round(Val(TCGSTAmt) * Val(NetAmt), 2)

        TIGSTAmt = Val(TDBVal1) * Val(TIGSTper) / 100
        TIGSTAmt = Round(Val(TIGSTAmt) * Val(NetAmt), 2)

        TNetAmt = Round(Val(TDBVal1) * Val(NetAmt), 2)
        TRPNt = Val(TNetAmt)

        ' Despite its name this is the gross line value: the three taxes plus the untaxed net,
        ' written to column 30.
        TTotalTaxAmt = Round(Val(TaxAmt) + Val(TCGSTAmt) + Val(TIGSTAmt) + Val(TRPNt), 2)

        ' A new product goes into the last row if its column 2 is still empty, otherwise a row is
        ' appended; a merged product overwrites its matched row.
        If ClmIdx = 0 Then
            If GridData.Cell(RwIdx, 2).Text <> "" Then
                GridData.Rows += 1
            End If
            i = GridData.Rows - 1
        Else
            i = ClmIdx
        End If

        GridData.Cell(i, ClmNo_ProdId).Text = LTrim(RTrim(TxtProdCode.Text))
        PProdId = GridData.Cell(i, ClmNo_ProdId).Text
        GridData.Cell(i, 2).Text = LTrim(RTrim(TxtProdName.Text))
        GridData.Cell(i, 3).Text = Val(TxtMRP.Text)
        GridData.Cell(i, 4).Text = Val(TxtDP.Text)
        GridData.Cell(i, 5).Text = Val(TDBVal1)
        If True Then
            GridData.Cell(i, ClmNo_BatchNo).Text = LTrim(RTrim(CmbBatchNo.Text))
        Else
            GridData.Cell(i, ClmNo_BatchNo).Text = LTrim(RTrim(TxtBarcode.Text))
        End If
        GridData.Cell(i, 7).Text = LTrim(RTrim(TxtBarcode.Text))
        GridData.Cell(i, 8).Text = Val(BV)
        GridData.Cell(i, 9).Text = Val(CV)
        GridData.Cell(i, 10).Text = Val(PV)
        GridData.Cell(i, 11).Text = Val(RPNt)
        GridData.Cell(i, 12).Text = Val(FPoint)
        ' The merged total quantity is stored, so every per-quantity column below uses it.
        GridData.Cell(i, ClmNo_Qty).Text = Val(NetAmt)

        ' Point and voucher columns are stored both per unit and multiplied by the quantity.
        GridData.Cell(i, 14).Text = Val(BV) * Val(NetAmt)
        GridData.Cell(i, 15).Text = Val(CV) * Val(NetAmt)
        GridData.Cell(i, 16).Text = Val(PV) * Val(NetAmt)
        GridData.Cell(i, 17).Text = Val(RPNt) * Val(NetAmt)
        GridData.Cell(i, 18).Text = Val(FPoint) * Val(NetAmt)
        GridData.Cell(i, 19).Text = Val(VDiscount)
        GridData.Cell(i, 20).Text = Val(VDiscount) * Val(NetAmt)
        GridData.Cell(i, 21).Text = Val(DiscPer)
        GridData.Cell(i, 22).Text = Val(DiscAmt)
        GridData.Cell(i, 23).Text = Val(CommssnPer)
        GridData.Cell(i, 24).Text = Val(CommssnAmt)
        GridData.Cell(i, 25).Text = Val(TNetAmt)
        GridData.Cell(i, 26).Text = Val(TRPNt)
        GridData.Cell(i, 27).Text = LTrim(RTrim(TaxType_))
        GridData.Cell(i, 30).Text = Val(TTotalTaxAmt)
        GridData.Cell(i, 31).Text = Val(DP1)
        GridData.Cell(i, ClmNo_IsKit).Text = LTrim(RTrim(IsKit_))
        GridData.Cell(i, ClmNo_ProdTye).Text = LTrim(RTrim(ProdType_))
        GridData.Cell(i, ClmNo_IsCommssnAsTDisc).Text = LTrim(RTrim(UCase(TxtCmmssnAsTDisc.Text)))
        GridData.Cell(i, ClmNo_CommssnOn).Text = LTrim(RTrim(UCase(TxtCommssnOn.Text)))
        GridData.Cell(i, ClmNo_IsVoucherProd).Text = LTrim(RTrim(UCase(IsVocherProd_)))
        GridData.Cell(i, ClmNo_HSNCode).Text = LTrim(RTrim(TxtHSNCode.Text))
        GridData.Cell(i, ClmNo_UOM).Text = LTrim(RTrim(TxtUOM.Text))

        ' Tax type "CS" keeps columns 28 and 29 and the CGST columns and zeroes IGST; any other
        ' type keeps only IGST.
        If LTrim(RTrim(UCase(TxtTaxType.Text))) = LTrim(RTrim(UCase("CS"))) Then
            GridData.Cell(i, 28).Text = Val(TaxPer)
            GridData.Cell(i, 29).Text = Val(TaxAmt)

            GridData.Cell(i, ClmNo_CGST).Text = Val(TCGSTper)
            GridData.Cell(i, ClmNo_CGSTAmt).Text = Val(TCGSTAmt)

            GridData.Cell(i, ClmNo_IGST).Text = 0
            GridData.Cell(i, ClmNo_IGSTAmt).Text = 0
        Else
            GridData.Cell(i, ClmNo_IGST).Text = Val(TIGSTper)
            GridData.Cell(i, ClmNo_IGSTAmt).Text = Val(TIGSTAmt)

            GridData.Cell(i, 28).Text = 0
            GridData.Cell(i, 29).Text = 0

            GridData.Cell(i, ClmNo_CGST).Text = 0
            GridData.Cell(i, ClmNo_CGSTAmt).Text = 0
        End If

        ' Summed from all three computed tax amounts, whichever branch above ran.
        GridData.Cell(i, ClmNo_TotalTaxAmt).Text = Val(TaxAmt) + Val(TCGSTAmt) + Val(TIGSTAmt)

        If ResetControl = True Then
            Clear_ProdDtl()
        End If

        LVItem.Visible = False
        LblTotalRecords.Visible = False
        OfferBuyerStateCode = 0
        OfferCalc_IGST = False
        OfferInvoiceType = LTrim(RTrim(UCase(SoldBy_Allow_InvoiceType)))

        ' Offers are only looked up when the product went into a new row, not when it merged into
        ' an existing one.
        If 1 And ClmIdx = 0 Then
            ObjOffer = New FrmOffer
            ' Form-level references and PQty are set before ChkOffer_New is called, with the batch
            ' number passed as the scheme name.
            ObjFrmNewRepurchBilling = Me

            Dim PScheme_Name As String = GridData.Cell(i, ClmNo_BatchNo).Text
            PQty = GridData.Cell(i, ClmNo_Qty).DoubleValue

            OfferPartyCode = TxtPartyCode.Text
            If ChkOffer_New(PProdId, PScheme_Name, i) = True Then
                If True Then
                    OfferFlagForm = 2
                    ' Flexible offers open the offer form as a centred MDI child with the buyer's
                    ' state code and IGST flag; other offers load their sub-products directly.
                    If IsFlexibleOffer = True Then
                        OfferBuyerStateCode = Val(TxtPartyStateCode.Text)
                        OfferCalc_IGST = True
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.MdiParent = FrmMDINew
                        ObjOffer.Show()
                    Else
                        Load_OfferSubProd()
                    End If
                    ObjOffer.GridDataDT.Cell(1, 1).SetFocus()

                    GridData.Cell(i + 1, 0).SetFocus()

                End If
            Else

            End If
        End If

        ' Invoice totals are recomputed only on this path; the early exits above leave them
        ' unchanged.
        Display_InvoiceAmount()
    End Sub

    Private Sub GridData_DoubleClick(ByVal Sender As Object, ByVal e As EventArgs) Handles GridData.DoubleClick
        Edit_ProductQty()
    End Sub

    Private Sub GridData_GotFocus(sender As Object, e As EventArgs) Handles GridData.GotFocus
        ' Records the focused cell in ActiveRw and ActiveCls and shows that row's code, name and
        ' quantity as a tooltip.
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col

        ToolTip1.SetToolTip(sender, "Active Row Status:- " & vbCrLf & "     Product Code: " & LTrim(RTrim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text))) & vbCrLf & "     Product Name: " & LTrim(RTrim(UCase(GridData.Cell(ActiveRw, 2).Text))) & vbCrLf & "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))

    End Sub

    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As KeyEventArgs) Handles GridData.KeyDown
        ' Ctrl+Delete removes a row after confirmation.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                ActiveRw = GridData.ActiveCell.Row
                ' A row with a positive offer UID is removed through Clear_OfferProduct for that
                ' UID; any other row is deleted on its own.
                If Trim(CStr(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue)) > 0 Then
                    Clear_OfferProduct(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text)
                Else
                    GridData.Row(GridData.ActiveCell.Row).Delete()
                End If
                Display_InvoiceAmount()
                GridData.Focus()
                GridData.Cell(1, 2).SetFocus()
                ' Totals and pay mode are reset because the bill amount has changed.
                ReSet_Paymode()
            End If
        End If

        If e.KeyCode = Keys.F3 = True Then
            Edit_ProductQty()
        End If
    End Sub

    Private Sub Edit_ProductQty()
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col

        ' Rows without a barcode, such as the empty trailing row, cannot be edited.
        If LTrim(RTrim(GridData.Cell(ActiveRw, 7).Text)) = "" Then
            Exit Sub
        End If

        ' Read as ((IsKit "Y" or type not "P") and (IsKit empty or type not empty)) or red
        ' background; a kit row "Y"/"P" is blocked, a normal row "N"/"P" is not, and a row with
        ' both empty is blocked.
        If (LTrim(RTrim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text))) = "Y" Or LTrim(RTrim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text))) <> "P") And (LTrim(RTrim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text))) = "" Or LTrim(RTrim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text))) <> "") Or GridData.Cell(ActiveRw, ClmNo_IsKit).BackColor = Color.Red Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!")
            BtnAdd.Focus()
        Else
            ' The row being edited is kept in the button's AccessibleDescription, and the caption
            ' changes to show it.
            BtnAdd.AccessibleDescription = ActiveRw

            TxtBarcode.Text = LTrim(RTrim(GridData.Cell(ActiveRw, 7).Text))
            BtnAdd.Text = "  A&DD"
            ' The product is reloaded from its barcode; batch and quantity are assigned after the
            ' reload so the boxes show the row's own values.
            Get_ProductDetail(True, True)
            CmbBatchNo.Text = LTrim(RTrim(GridData.Cell(ActiveRw, ClmNo_BatchNo).Text))
            TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue

            TxtQty.SelectAll()
            TxtQty.Focus()
        End If
    End Sub

    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        ' Resets the form with the flags True, False, True.
        Reset_Form(True, False, True)
    End Sub

End Class
