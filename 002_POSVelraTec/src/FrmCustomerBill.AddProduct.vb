' Builds and edits the item rows of a customer bill kept in GridData. Check_IsValidate rejects
' blank entry fields. Add_Product then reads the entry text boxes, folds in any matching row's
' quantity, checks stock, works out pre-tax and tax amounts, writes one grid row, may start an
' offer lookup, and refreshes the invoice totals. Double-click or F3 loads a row back into the
' entry fields through Edit_ProductQty, and Ctrl+Delete removes a row or its offer group. Item
' rows start at 1. The row index i and ActiveRw are fields that the methods share.
Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    '==============================================================
    'OBJECTS================
    Private Function Check_IsValidate() As Boolean
        ' Names and messages are matched by position after splitting on ";", so the nth control
        ' name goes with the nth message; a new field needs an entry at the same place in both
        ' strings.
        Dim CtrlName As String = TxtProdName.Name & ";" & TxtQty.Name & ";" & TxtAmt.Name & ";" & TxtBarcode.Name
        Dim CtrlMesg As String = "Enter Product Name;Enter Qty;Check Product Amount;Enter Barcode"
        Dim Ctrls() As String
        Dim Mesg() As String
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False

        Ctrls = CtrlName.Split(";")
        Mesg = CtrlMesg.Split(";")
        ' A zero, empty or non-numeric quantity is set to 1 before the blank check, so TxtQty
        ' never fails here.
        If Val(TxtQty.Text) = 0.0# Then TxtQty.Text = 1
        ' Only direct children of PnlBorder are scanned, and the first blank listed control met
        ' gets the message and focus; an empty TxtBarcode, for example, shows "Please Enter
        ' Barcode.".
        For Each ctrl As Control In PnlBorder.Controls
            For i = 0 To UBound(Ctrls)
                If TypeOf ctrl Is ComboBox Then
                    ' Do nothing
                Else
                    If ctrl.Text = "" And ctrl.Name = Ctrls(i) Then
                        MsgBox("Please " & Mesg(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                        ctrl.Focus()
                        Return False
                    End If
                End If

            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Passing False keeps the entry fields filled after the row is written.
    ''' </summary>
    Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)
        Dim TotPCS As Short = 0
        Dim i1 As Short = 0
        ' i is a field used outside this method; it serves first as the loop index and then as the
        ' row that gets written.
        i = 0
        Dim BV As Double = 0.0
        Dim CV As Double = 0.0
        Dim PV As Double = 0.0
        Dim RP As Double = 0.0
        Dim CommPVal As Double = 0.0
        Dim ComVal As Double = 0.0
        Dim TaxAmt As Double = 0.0
        Dim DpAftComm As Double = 0.0
        Dim VDisc As Double = 0.0
        Dim FPVal As Double = 0.0
        Dim CTax As Double = 0.0
        Dim CTaxAmt As Double = 0.0
        Dim STax As Double = 0.0
        Dim STaxAmt As Double = 0.0
        Dim DP As Double = 0.0
        Dim DP_BefTax As Double = 0.0
        Dim DpQty As Double = 0.0
        Dim DiscAmt As Double = 0.0
        Dim Tax As Double = 0.0
        Dim DpAftDisc As Double = 0.0
        Dim DP_AftTax As Double = 0.0
        Dim TotalAmt As Double = 0.0
        Dim DiscValue As Double = 0.0

        Dim PBatchNo_ As String

        TaxType_ = ""
        ' Leaves without a message when code or name is blank or quantity or MRP is negative.
        If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0 Then
            Exit Sub
        End If

        ' Index of the last grid row, used later to tell whether that row is already filled.
        TotPCS = GridData.Rows - 1
        Tax = Val(TxtTaxPer.Text)
        BV = Val(TxtBV.Text)
        CV = Val(TxtCV.Text)
        PV = Val(TxtPV.Text)
        RP = Val(TxtRP.Text)
        CTax = Val(TxtCGSTPer.Text)
        CTaxAmt = Val(TxtCGSTAmt.Text)
        STax = Val(TxtIGSTPer.Text)
        STaxAmt = Val(TxtIGSTAmt.Text)
        DiscAmt = Val(TxtDiscPer.Text)
        DP = Val(TxtDP.Text)
        DpQty = Val(TxtQty.Text)
        VDisc = Val(TxtVDiscount.Text)
        CommPVal = Val(TxtCommssn.Text)
        ComVal = Val(TxtCommssnAmt.Text)
        FPVal = Val(TxtFPoint.Text)
        TaxType_ = Trim(UCase(TxtTaxType.Text))

        ' A quantity of zero or less counts as 1.
        If DpQty <= 0 Then DpQty = 1

        'Checking Duplication at Sameing Rate
        For i = 1 To GridData.Rows - 1
            ' A row matches when product code and barcode (column 7) agree and column 32 is not
            ' "C". Its quantity is added to DpQty, so stock and every amount use the combined
            ' figure. For example, entering 2 with 3 already in the row gives 5, and that row is
            ' overwritten. i1 keeps the last match.
            If Trim(TxtProdCode.Text) = Trim(GridData.Cell(i, ClmNo_ProdId).Text) And _
                Trim(TxtBarcode.Text) = Trim(GridData.Cell(i, 7).Text) And _
                UCase(Trim(GridData.Cell(i, 32).Text)) <> "C" _
                Then
                i = i
                i1 = i
                DpQty += GridData.Cell(i, ClmNo_Qty).DoubleValue
            End If
        Next

        PBatchNo_ = Trim(TxtBarcode.Text)
        If True Then PBatchNo_ = Trim(CmbBatchNo.Text)
        ' Stock is checked for the combined quantity against the CmbBatchNo batch; on failure the
        ' quantity is cleared to 0 and nothing is written.
        If Not Check_CurrentStock(Val(DpQty), Trim(TxtProdCode.Text), Trim(PBatchNo_), Trim(SoldBy), Trim(TxtProdName.Text)) Then
            TxtQty.Text = 0
            TxtQty.SelectAll()
            TxtQty.Focus()
            Exit Sub
        End If

        ' Calculating Offer Values

        DpAftComm = Val(DP)
        If 0 > 0 And Val(CommPVal) > 0 Then
            DpAftComm = Math.Round(Val(DP) * Val(CommPVal) / 100, 2)
            ComVal = Math.Round(Val(DpAftComm) * Val(DpQty), 2)
            DpAftComm = Val(DP) - Val(DpAftComm)
        End If

        ' Calculating Product Value========
        DP_BefTax = Val(DpAftComm) * 100 / (100 + (Val(Tax) + Val(CTax) + Val(STax)))

        If 0 > 0 And Val(DiscAmt) > 0 Then DiscValue = Val(DP_BefTax) * Val(DiscAmt) / 100
        ' DP is taken as tax-inclusive, with all three rates backed out: DP 118 with rates 0, 9
        ' and 9 gives 118*100/118 = 100, which is then rounded to two places.
        DP_BefTax = Math.Round(Val(DP_BefTax) - Val(DiscValue), 2)

        ' Each tax is the per-unit rate amount times the quantity; 100 at 9% for quantity 5 gives
        ' 45.
        TaxAmt = Val(DP_BefTax) * Val(Tax) / 100
        DiscValue = Math.Round(Val(DiscValue) * Val(DpQty), 2)
        TaxAmt = Math.Round(Val(TaxAmt) * Val(DpQty), 2)
        CTaxAmt = Val(DP_BefTax) * Val(CTax) / 100
        CTaxAmt = Math.Round(Val(CTaxAmt) * Val(DpQty), 2)
        STaxAmt = Val(DP_BefTax) * Val(STax) / 100
        STaxAmt = Math.Round(Val(STaxAmt) * Val(DpQty), 2)
        DpAftDisc = Math.Round(Val(DP_BefTax) * Val(DpQty), 2)
        DP_AftTax = Val(DpAftDisc)

        ' The line value plus all three tax amounts; continuing the example, 500 + 45 + 45 = 590,
        ' which equals 118 * 5.
        TotalAmt = Math.Round(Val(TaxAmt) + Val(CTaxAmt) + Val(STaxAmt) + Val(DP_AftTax), 2)
        'End Of Offer Calculating Value===================

        If i1 = 0 Then
            ' The grid grows only when the last row already has a product name in column 2;
            ' otherwise that empty row is reused.
            If GridData.Cell(TotPCS, 2).Text <> "" Then
                GridData.Rows = GridData.Rows + 1
            End If
            i = GridData.Rows - 1
        Else
            i = i1
        End If
        GridData.Cell(i, ClmNo_ProdId).Text = Trim(TxtProdCode.Text)
        ' Stored for the offer check further down.
        PProdId = GridData.Cell(i, ClmNo_ProdId).Text
        GridData.Cell(i, 2).Text = Trim(TxtProdName.Text)
        GridData.Cell(i, 3).Text = Val(TxtMRP.Text)
        GridData.Cell(i, 4).Text = Val(TxtDP.Text)
        GridData.Cell(i, 5).Text = Val(DP_BefTax)
        If True Then GridData.Cell(i, ClmNo_BatchNo).Text = Trim(CmbBatchNo.Text) Else GridData.Cell(i, ClmNo_BatchNo).Text = Trim(TxtBarcode.Text)
        GridData.Cell(i, 7).Text = Trim(TxtBarcode.Text)
        GridData.Cell(i, 8).Text = Val(BV)
        GridData.Cell(i, 9).Text = Val(CV)
        GridData.Cell(i, 10).Text = Val(PV)
        GridData.Cell(i, 11).Text = Val(RP)
        GridData.Cell(i, 12).Text = Val(FPVal)
        GridData.Cell(i, ClmNo_Qty).Text = Val(DpQty)
        GridData.Cell(i, 14).Text = Val(BV) * Val(DpQty)
        GridData.Cell(i, 15).Text = Val(CV) * Val(DpQty)
        GridData.Cell(i, 16).Text = Val(PV) * Val(DpQty)
        GridData.Cell(i, 17).Text = Val(RP) * Val(DpQty)
        GridData.Cell(i, 18).Text = Val(FPVal) * Val(DpQty)
        GridData.Cell(i, 19).Text = Val(VDisc)
        GridData.Cell(i, 20).Text = Val(VDisc) * Val(DpQty)
        GridData.Cell(i, 21).Text = Val(DiscAmt)
        GridData.Cell(i, 22).Text = Val(DiscValue)
        GridData.Cell(i, 23).Text = Val(CommPVal)
        GridData.Cell(i, 24).Text = Val(ComVal)
        GridData.Cell(i, 25).Text = Val(DpAftDisc)
        GridData.Cell(i, 26).Text = Val(DP_AftTax)
        GridData.Cell(i, 27).Text = Trim(TaxType_)
        GridData.Cell(i, 30).Text = Val(TotalAmt)
        GridData.Cell(i, ClmNo_IsKit).Text = Trim(IsKit_)
        GridData.Cell(i, ClmNo_ProdTye).Text = Trim(ProdType_)
        GridData.Cell(i, ClmNo_HSNCode).Text = Trim(TxtHSNCode.Text)
        GridData.Cell(i, ClmNo_UOM).Text = Trim(TxtUOM.Text)

        ' Tax type "CS" stores the Tax and CGST figures and zeroes IGST; any other type stores
        ' IGST and zeroes the others. The total tax column at the end still sums all three
        ' amounts.
        If Trim(UCase(TxtTaxType.Text)) = Trim(UCase("CS")) Then
            GridData.Cell(i, 28).Text = Val(Tax)
            GridData.Cell(i, 29).Text = Val(TaxAmt)
            GridData.Cell(i, ClmNo_CGST).Text = Val(CTax)
            GridData.Cell(i, ClmNo_CGSTAmt).Text = Val(CTaxAmt)
            GridData.Cell(i, ClmNo_IGST).Text = 0
            GridData.Cell(i, ClmNo_IGSTAmt).Text = 0
        Else
            GridData.Cell(i, ClmNo_IGST).Text = Val(STax)
            GridData.Cell(i, ClmNo_IGSTAmt).Text = Val(STaxAmt)
            GridData.Cell(i, 28).Text = 0
            GridData.Cell(i, 29).Text = 0
            GridData.Cell(i, ClmNo_CGST).Text = 0
            GridData.Cell(i, ClmNo_CGSTAmt).Text = 0
        End If
        GridData.Cell(i, ClmNo_TotalTaxAmt).Text = Val(TaxAmt) + Val(CTaxAmt) + Val(STaxAmt)
        If ResetControl Then Clear_ProdDtl()
        OfferBuyerStateCode = 0
        OfferCalc_IGST = False
        OfferInvoiceType = Trim(UCase(SoldBy_Allow_InvoiceType))
        ' Offers are looked up only for a newly added row, so raising the quantity of an existing
        ' row does not start an offer again. The quantity, party code and form references are
        ' placed in shared fields before ChkOffer_New runs.
        If True And i1 = 0 Then
            ObjOffer = New FrmOffer
            ObjGeneralBill = Me
            Dim AMCPBatch_ As String = GridData.Cell(i, ClmNo_BatchNo).Text
            PQty = GridData.Cell(i, ClmNo_Qty).DoubleValue
            OfferPartyCode = TxtPartyCode.Text
            If ChkOffer_New(PProdId, AMCPBatch_, i) = True Then
                If True Then
                    OfferFlagForm = OfferFlagForms.PurchaseBill
                    ' A flexible offer opens FrmOffer as a centred MDI child using the buyer
                    ' state; other offers load their sub-products directly.
                    If IsFlexibleOffer Then
                        OfferBuyerStateCode = Val(CmbState.SelectedValue)
                        OfferCalc_IGST = True
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.MdiParent = FrmMDINew
                        ObjOffer.Show()
                    Else
                        Call Load_OfferSubProd()
                    End If

                    Call ObjOffer.GridDataDT.Cell(1, 1).SetFocus()
                    ' Moves focus to the row below the one just written.
                    GridData.Cell(i + 1, 0).SetFocus()
                End If
            End If
        End If

        ' Totals are recalculated after every add, merges included.
        Display_InvoiceAmount()

    End Sub

    Private Sub GridData_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.DoubleClick
        Edit_ProductQty()
    End Sub

    Private Sub GridData_GotFocus(sender As Object, e As EventArgs) Handles GridData.GotFocus
        ' ActiveRw is kept so that KeyDown can read the offer UID of the focused row.
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        Me.ToolTip1.SetToolTip(sender, "Active Row Status:- " & vbCrLf & "     Product Code: " & _
                Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & vbCrLf & "     Product Name: " & _
                Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & vbCrLf & "     Quantity(s): " & _
                Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
    End Sub

    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        ' After a Yes, a row with a positive offer UID is removed through Clear_OfferProduct using
        ' that UID; any other row is deleted on its own. Totals are refreshed and focus returns to
        ' row 1 even when the user answers No.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                If Trim(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue) > 0 Then
                    Clear_OfferProduct(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text)
                Else
                    GridData.Row(GridData.ActiveCell.Row).Delete()
                End If
            End If
            Display_InvoiceAmount()
            GridData.Focus()
            GridData.Cell(1, 2).SetFocus()
        End If

        ' F3 edits a row just as a double-click does.
        If e.KeyCode = Keys.F3 Then Edit_ProductQty()
    End Sub

    Private Sub Edit_ProductQty()
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col

        ' Rows with no barcode in column 7, such as an empty row, are ignored.
        If Trim(GridData.Cell(ActiveRw, 7).Text) = "" Then Exit Sub
        ' kit chk
        TxtBarcode.Text = Trim(GridData.Cell(ActiveRw, 7).Text)
        ' A red kit cell alone is enough to block the edit. Without it, a row is blocked when it
        ' is a kit or not of type "P", and its kit flag is blank or its type is non-blank. Kit "N"
        ' with type "P" can be edited; kit "Y" with type "P" cannot.
        If (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "Y" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "P") And _
            (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "") Or _
            GridData.Cell(ActiveRw, ClmNo_IsKit).BackColor = Color.Red Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!")
            BtnAdd.Focus()
            Exit Sub
        End If

        ' The product is reloaded from the barcode put into TxtBarcode above; the batch and
        ' quantity are then taken back from the row.
        Get_ProductDetail(True, True)

        CmbBatchNo.Text = Trim(GridData.Cell(ActiveRw, ClmNo_BatchNo).Text)
        TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue

        TxtQty.SelectAll()
        TxtQty.Focus()
        ' The button caption changes to show that the next add writes the edited row.
        BtnAdd.Text = "  A&DD"
    End Sub

    Private Sub BtnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Reset_Form(True, True)
    End Sub

    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' The Down arrow jumps to the first row of the MDI grid only when that grid has item
            ' rows; otherwise focus stays in the party box.
            If FrmMDINew.GridData.Rows > 1 Then
                Call FrmMDINew.GridData.Focus()
                Call FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtParty_TextChanged(sender As Object, e As EventArgs) Handles TxtPartyName.TextChanged

    End Sub

End Class
