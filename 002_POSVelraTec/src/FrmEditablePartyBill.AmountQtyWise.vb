' Handles a party bill form's product grid, party lookup, discount entry and per-line price
' computation. Grid focus stores the active row and column in form-level fields, and the
' Ctrl+Delete and F3 handlers read them. Typing a party name builds a semicolon-separated lookup
' string in AccessibleName and asks FrmMDINew to refresh its list; leaving the field loads the
' party's GSTIN and wallet balance. Edits to quantity, DP or discount all lead to
' Calculate_AmountQtyWise, which works out per-unit commission, discount and tax and multiplies
' them by the quantity.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports POS_VelraTec.ModuleFun

Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub GridData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridData.GotFocus
        ' These fields are set on each focus; the offer check in Ctrl+Delete and the F3 edit both
        ' read them.
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ToolTip1.SetToolTip(CType(sender, Control), "Active Row Status:- " + vbCrLf + _
                            "     Product Code: " + Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) + vbCrLf + _
                            "     Product Name: " + Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) + vbCrLf + _
                            "     Quantity(s): " + CStr(Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text)))
    End Sub

    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        Dim MsgResp As Boolean

        ' Only a plain Ctrl+Delete is matched, since Modifiers must equal Control exactly.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            MsgResp = MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes
            If MsgResp = True Then
                Is_ProductDeleting = True
                ' A row with an offer id above zero is cleared through Clear_OfferProduct using
                ' that id. Any other row is removed directly.
                MsgResp = Trim(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue) > 0
                If MsgResp = True Then
                    Call Clear_OfferProduct(CInt(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text))
                Else
                    GridData.Row(GridData.ActiveCell.Row).Delete()
                End If
            End If
            ' Totals are recomputed and focus returns to the first row even when the user answers
            ' No.
            Call Display_InvoiceAmount() : GridData.Focus() : GridData.Cell(1, 2).SetFocus()
        End If

        MsgResp = e.KeyCode = Keys.F3
        If MsgResp = True Then Call Edit_ProductQty()
    End Sub

    Private Sub Edit_ProductQty()
        Dim MsgResp As Boolean
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col

        ' Column 7 holds the value copied into TxtBarcode; a blank cell means there is nothing to
        ' edit.
        MsgResp = (Trim(GridData.Cell(ActiveRw, 7).Text) = "")
        If MsgResp = True Then
            Exit Sub
        End If

        TxtBarcode.Text = Trim(GridData.Cell(ActiveRw, 7).Text)

        ' Blocks kit and offer rows. For example, IsKit "Y" with type "P", or IsKit "" with type
        ' "", both give True, while IsKit "" or "N" with type "P" gives False and is editable.
        MsgResp = (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "Y" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "P") And (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "")
        MsgResp = MsgResp Or GridData.Cell(ActiveRw, ClmNo_IsKit).BackColor = Color.Red
        If MsgResp = True Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!")
            BtnAdd.Focus() : Exit Sub
        End If

        Call Get_ProductDetail(True, True)

        ' These are set after the detail lookup, so the row's own quantity and batch are what
        ' remain in the boxes.
        TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue
        CmbBatchNo.Text = Trim(GridData.Cell(ActiveRw, ClmNo_BatchNo).Text)
        TxtQty.SelectAll() : TxtQty.Focus()
        BtnAdd.Text = "  A&DD"
    End Sub

    Private Sub BtnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Call Reset_Form(True, True)
    End Sub

    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        Dim MsgResp As Boolean

        MsgResp = e.KeyCode = Keys.Down
        If MsgResp = True Then
            ' The grid is entered only when it has a row beyond the first; otherwise focus stays
            ' here.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus
        Dim MsgResp As Boolean

        ' An empty name also clears the code and GSTIN, so no stale party stays attached.
        MsgResp = (TxtPartyName.Text = "")
        If MsgResp = True Then
            TxtPartyCode.Text = "" : LblPartyGSTIN.Text = "" : Exit Sub
        End If

        ' Details are loaded only once a party code has been filled in, meaning a party was
        ' picked.
        MsgResp = TxtPartyCode.Text <> ""
        If MsgResp = True Then
            ' Single quotes are doubled so the typed name can sit inside a SQL string literal.
            AccessibleName = "M_LedgerMaster;GroupId='" + CStr(Val(GrpId_Supplr)) + "' And PartyName Like '%" + Replace(Trim(sender.Text), "'", "''") + "%';PartyName;" + CStr(0) + ";N"
            FrmMDINew.Active_ModifyMode(True)
            Call Reset_Form(True, False)
            LblPartyGSTIN.Text = Get_FastSingleData("M_LedgerMaster", "PartyCode='" + Replace(Trim(TxtPartyCode.Text), "'", "''") + "'", "", "GSTIN", "NIL")
            ' The balance is read for the product type selected in CmbProductType.
            LblWalletBal.Text = Call_Get_PartyWalletBalance(Trim(CmbProductType.SelectedValue))
        End If
    End Sub

    Private Function Call_Get_PartyWalletBalance(ByVal WalletType As String) As Double
        Call_Get_PartyWalletBalance = Get_PartyWalletBalance(Trim(TxtPartyCode.Text), Trim(WalletType))
    End Function

    Private Sub TxtParty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        Dim WhrStr As String
        Dim GrWiseStr As String
        Dim GrWiseOnly, PrntGrpStr, OrGrpSr As String

        GrWiseOnly = "" : OrGrpSr = ">=" : PrntGrpStr = ""
        If Flag = 1 Then
        End If

        ' The selling party itself is always excluded from the list.
        WhrStr = "PartyCode<>'" + Trim(SoldBy) + "'"
        ' Head office or the mother depot sees every party. Other sellers are limited to their own
        ' state and to the group ids derived from the login group.
        If SoldByIsHO = True Or Trim(SoldBy) = Trim(MotherDepotCode) Then
            WhrStr = WhrStr + ""
        Else
            GrWiseStr = Get_GroupIdString(CShort(Val(LoginGroupId)), OrGrpSr, PrntGrpStr)
            GrWiseStr = " And GroupId In(" + GrWiseStr + ")"
            WhrStr = WhrStr + " AND (StateCode='" + CStr(SoldByStateCode) + "' " + GrWiseOnly + ")" + GrWiseStr
        End If

        GrpId_TempActive = GrpId_Depot
        WhrStr = WhrStr + " AND " + Grp_NotSupplrTranport
        If BillToChildPartyOnly = True Then
            WhrStr = WhrStr + " AND ParentPartyCode='" + Trim(SoldBy) + "'"
        End If

        ' Uses the depot group id and the flag "Y", whereas the lost-focus path uses 0 and "N".
        AccessibleName = "M_LedgerMaster;" + WhrStr + " And PartyName Like '%" + Replace(Trim(sender.Text), "'", "''") + "%';PartyName;" + CStr(GrpId_TempActive) + ";Y"
        Call FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.LostFocus, TxtDiscPer.TextChanged
        Dim MsgResp As Boolean

        ' Text holding a "." is left alone so a decimal can be typed. Anything else that evaluates to zero
        ' is reset to "0".
        If Not TxtDiscPer.Text.Contains(".") Then
            MsgResp = Val(TxtDiscPer.Text) = 0
            If MsgResp = True Then
                TxtDiscPer.Text = 0 : sender.SelectAll()
            End If
        End If

        MsgResp = Val(sender.text) > 100
        If MsgResp = True Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0 : sender.text = 0 : sender.SelectAll() : sender.focus()
        Else
            ' Rounded to whole units. For example, amount 1250 at 10% gives a discount of 125 and
            ' a net amount of 1125.
            TxtDiscAmt.Text = Math.Round(Val(TxtAmt.Text) * Val(sender.text) / 100, 0)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Call Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.SelectAll() : sender.focus()
        Else
            ' Writing TxtDiscPer fires its TextChanged handler, which recomputes TxtDiscAmt
            ' rounded to a whole number. The typed text is kept and restored. For example, 99.5 on
            ' 1250 gives 7.96%, which would turn back into 100.
            Dim DiscAmt As String = sender.Text
            TxtDiscPer.Text = Math.Round((Val(sender.Text) * 100) / Val(TxtAmt.Text), 3)
            TxtDiscAmt.Text = DiscAmt
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Call Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    ''' <summary>
    ''' DP, commission, discount and tax rates are read from their boxes each time, so the
    ''' calculation always uses what is on screen.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.LostFocus, TxtQty.TextChanged, TxtDP.LostFocus
        Call Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text), Val(TxtCGSTPer.Text), Val(TxtIGSTPer.Text))
    End Sub

    Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double, ByVal CGSTPer_ As Double, ByVal IGSTPer_ As Double)
        Dim StrArr() As String
        Dim CmmssnAmtP, DP, TaxExcldDP, TaxAmtP, TDiscAmtP As Double
        Dim CmmssnAsTDisc_ As String
        Dim ProdCmmssnOn, CGSTAmtP, IGSTAmtP As Double, DiscP As Double

        ' A negative quantity becomes 1; a zero quantity stays zero and gives zero amounts.
        If Val(Qty_) < 0 Then Qty_ = 1
        TaxExcldDP = 0 : CmmssnAmtP = 0 : TDiscAmtP = 0 : TaxAmtP = 0 : ProdCmmssnOn = 0 : CGSTAmtP = 0 : IGSTAmtP = 0 : DiscP = 0
        TaxExcldDP = 0
        'Calculate Price Structure
        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)
        TxtCGSTPer.Text = Val(CGSTPer_)
        TxtIGSTPer.Text = Val(IGSTPer_)

        TxtCGSTAmt.Text = 0 : TxtIGSTAmt.Text = 0 : TxtTtlTaxAmt.Text = 0
        TxtCommssnAmt.Text = 0 : TxtDiscAmt.Text = 0 : TxtTaxAmt.Text = 0
        ' Assigning TxtQty re-enters this method through its TextChanged handler, so it is written
        ' only when the value differs.
        If Val(TxtQty.Text) <> Val(Qty_) Then TxtQty.Text = Val(Qty_)
        DP = Val(DP_)
        ' Commission comes off DP per unit. For example, DP 200 at 5% gives 10 per unit, 30 for a
        ' quantity of 3, and a DP of 190.
        If 1 And Val(CmmssnPer_) > 0 Then
            DP = Math.Round(Val(DP_) * Val(CmmssnPer_) / 100, 2)
            TxtCommssnAmt.Text = Math.Round(Val(DP) * Val(Qty_), 2)
            DP = Val(DP_) - Val(DP)
        End If

        TaxExcldDP = DP
        If Val(TaxExcldDP) > 0 Then
            CmmssnAsTDisc_ = ""
            CmmssnAsTDisc_ = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), CInt(Val(TxtPartyGroupId.Text)), Val(TaxExcldDP), Val(TDiscPer_), Trim(IsKit_))

            ' The result must hold at least four ';'-separated parts: discount %, per-unit
            ' discount, commission-as-discount and the commission-on code.
            StrArr = CmmssnAsTDisc_.Split(";")
            TxtDiscPer.Text = StrArr(0) : TDiscAmtP = StrArr(1) : TxtCmmssnAsTDisc.Text = StrArr(2) : TxtCommssnOn.Text = StrArr(3)
            TxtDiscAmt.Text = Math.Round(Val(TDiscAmtP) * Val(Qty_), 2)
        End If

        ' The discount is taken off only when it does not exceed the price, so the price never
        ' goes negative.
        If Val(TaxExcldDP) >= Val(TDiscAmtP) Then
            TaxExcldDP = Math.Round(Val(TaxExcldDP) - Val(TDiscAmtP), 2)
        End If

        ' This box gets the price after discount and before tax is removed.
        TxtTaxExcldDP.Text = Val(TaxExcldDP)
        ' For codes "A" and "P" the discounted price is treated as tax-inclusive. Otherwise the
        ' pre-discount DP is used. For example, 118 with CGST 9 and IGST 9 gives 118*100/118 =
        ' 100.
        If Trim(TxtCommssnOn.Text) = "A" Or Trim(TxtCommssnOn.Text) = "P" Then
            TaxAmtP = Math.Round(Val(TaxExcldDP) * 100 / (100 + Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)), 2)
            TaxExcldDP = TaxAmtP
        Else
            DiscP = Val(DP) * 100 / (100 + Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_))
            TaxExcldDP = DiscP
        End If

        TaxAmtP = Math.Round(Val(TaxExcldDP) * Val(TaxPer_) / 100, 2)
        TxtTaxAmt.Text = Math.Round(Val(TaxAmtP) * Val(Qty_), 2)

        ' With that base of 100 and a quantity of 2, CGST and IGST come to 18 each, the total tax
        ' to 36 and the amount to 200.
        CGSTAmtP = Val(TaxExcldDP) * Val(CGSTPer_) / 100
        TxtCGSTAmt.Text = Math.Round(Val(CGSTAmtP) * Val(Qty_), 2)

        IGSTAmtP = Val(TaxExcldDP) * Val(IGSTPer_) / 100
        TxtIGSTAmt.Text = Math.Round(Val(IGSTAmtP) * Val(Qty_), 2)

        TxtTtlTaxAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text), 2)

        TxtAmt.Text = Math.Round(Val(TaxExcldDP) * Val(Qty_), 2)
        ' The discount is already out of the unit price, so the net amount equals the amount.
        TxtDiscLessAmt.Text = Math.Round(Val(TxtAmt.Text), 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text) + Val(TxtAmt.Text), 2)
    End Sub

End Class
