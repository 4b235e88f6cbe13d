' Handles party lookup and line-amount arithmetic on the party bill form. Typing a party name
' rebuilds a filter string into Me.AccessibleName and then calls FrmMDINew. Leaving the name box
' loads the party's GSTIN and wallet balance. The discount percent and discount amount boxes
' recompute each other and then call Calculate_ProdWiseTaxAmt. Changing the quantity runs
' Calculate_AmountQtyWise, which rewrites those same boxes, so its writes can fire the other
' handlers before its own later values overwrite theirs.
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.AdvTree
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            ' The jump to row 1 happens only when the grid has a row beyond row 0; otherwise focus
            ' stays in the name box.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If

        End If
    End Sub
    Private Sub TxtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.LostFocus
        ' A blank name also clears the code, so the lookup below is skipped.
        If TxtPartyName.Text = "" Then
            TxtPartyCode.Text = ""
            LblPartyGSTIN.Text = ""
        End If

        If TxtPartyCode.Text <> "" Then
            ' The lookup spec is semicolon separated: table, condition, order column, group id and
            ' a flag. Quotes in the name are doubled so they cannot break the LIKE literal.
            Me.AccessibleName = "M_LedgerMaster;GroupId='" & Val(GrpId_Supplr) & "' And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & 0 & ";N"
            FrmMDINew.Active_ModifyMode(True)
            Reset_Form(True, False)

            ' "NIL" is returned when the ledger has no GSTIN for the code.
            LblPartyGSTIN.Text = Get_FastSingleData("M_LedgerMaster", "PartyCode='" & Replace(Trim(TxtPartyCode.Text), "'", "''") & "'", "", "GSTIN", "NIL")
            LblWalletBal.Text = Call_Get_PartyWalletBalance(Trim(CmbProductType.SelectedValue))
        End If
    End Sub

    Private Function Call_Get_PartyWalletBalance(ByVal WalletType As String) As Double
        Return Get_PartyWalletBalance(Trim(TxtPartyCode.Text), Trim(WalletType))
    End Function

    Private Sub TxtParty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        Dim SldByHOsearchCriteria As String = ""
        Dim ApplyGrpCondition As String = ">="
        Dim sqlstr As String = ""

        ' The selling party itself is always excluded from the list.
        sqlstr = "PartyCode<>'" & Trim(SoldBy) & "'"

        ' Head-office or mother-depot sellers get no state or group limits, since
        ' SldByHOsearchCriteria stays empty here.
        If SoldByIsHO = True Or Trim(SoldBy) = Trim(MotherDepotCode) Then
            sqlstr = sqlstr & ""
        Else
            Dim t_grp_str As String
            t_grp_str = Get_GroupIdString(Val(LoginGroupId), ApplyGrpCondition, "")
            t_grp_str = " And GroupId In(" & t_grp_str & ")"

            ' A state list stored in the label's AccessibleName takes priority over the seller's
            ' own state code.
            If Trim(LblPartyNm.AccessibleName) = "" Then
                sqlstr = sqlstr & " AND (StateCode='" & SoldByStateCode & "' " & SldByHOsearchCriteria & ")" & t_grp_str
            Else
                sqlstr = sqlstr & " AND (StateCode IN(" & LblPartyNm.AccessibleName & ") " & SldByHOsearchCriteria & ")" & t_grp_str
            End If
        End If


        GrpId_TempActive = GrpId_Depot
        sqlstr = sqlstr & " AND " & Grp_NotSupplrTranport

        ' With this flag set, only parties whose parent is the seller can match.
        If BillToChildPartyOnly = True Then
            sqlstr = sqlstr & " AND ParentPartyCode='" & Trim(SoldBy) & "'"
        End If


        ' The "Y" flag and GrpId_Depot differ from the LostFocus spec, which uses 0 and "N".
        Me.AccessibleName = "M_LedgerMaster;" & sqlstr & " And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & GrpId_TempActive & ";Y"

        Call FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged
        ' Text holding a "." is left alone so a decimal can be typed. A zero value is selected so the next
        ' keystroke replaces it.
        If Not TxtDiscPer.Text.Contains(".") Then
            If Val(TxtDiscPer.Text) = 0 Then
                TxtDiscPer.Text = 0
                sender.SelectAll()
            End If
        End If

        ' The check rejects values above 100 only. The box is reset to 0, which runs this handler
        ' again before Exit Sub.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0
            sender.text = 0
            sender.SelectAll()
            sender.focus()
            Exit Sub
        End If
        ' Discount is rounded to whole units, e.g. amount 1250 at 12.5% gives 156.25, shown as
        ' 156.
        TxtDiscAmt.Text = Round(((Val(TxtAmt.Text) * Val(sender.text)) / 100), 0)
        TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
        Calculate_ProdWiseTaxAmt()

    End Sub

    Private Sub TxtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!")

            sender.SelectAll()
            sender.focus()
            Exit Sub
        End If
        ' The percentage is derived back from the amount to three decimals, e.g. 125 on 1250 gives
        ' 10.
        TxtDiscPer.Text = Round(((Val(sender.text) * 100) / Val(TxtAmt.Text)), 3)
        TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
        Calculate_ProdWiseTaxAmt()
    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        ' Reads every rate from its box, so the boxes must already hold the product's rates.
        Call Me.Calculate_AmountQtyWise(Val(TxtDP.Text), Val(TxtCommssn.Text), Val(TxtDiscPer.Text), Val(TxtTaxPer.Text), Val(TxtQty.Text), Val(TxtCGSTPer.Text), Val(TxtIGSTPer.Text))
    End Sub

    ''' <summary>
    ''' The chain is: dealer price, minus commission, minus the per-unit discount, then tax is taken
    ''' out of the inclusive price, and amounts are per unit times quantity. Math.Round here rounds
    ''' midpoints to even.
    ''' </summary>
    Public Sub Calculate_AmountQtyWise(ByVal DP_ As Double, ByVal CmmssnPer_ As Double, ByVal TDiscPer_ As Double, ByVal TaxPer_ As Double, ByVal Qty_ As Double, ByVal CGSTPer_ As Double, ByVal IGSTPer_ As Double)

        Dim CmmssnAsTDiscPer As Double = 0.0

        ' A negative quantity becomes 1, while zero stays and yields zero amounts.
        If Val(Qty_) < 0 Then
            Qty_ = 1
        End If
        Dim TaxExcldDP As Double = 0
        Dim CmmssnAmt As Double = 0
        Dim TDiscRs As Double = 0
        Dim TaxAmt As Double = 0
        Dim BasicRate As Double = 0
        Dim CGSTAmt As Double = 0
        Dim IGSTAmt As Double = 0
        Dim TtlQtyTaxAmt As Double = 0

        TxtCommssn.Text = Val(CmmssnPer_)
        TxtDiscPer.Text = Val(TDiscPer_)
        TxtTaxPer.Text = Val(TaxPer_)
        TxtCGSTPer.Text = Val(CGSTPer_)
        TxtIGSTPer.Text = Val(IGSTPer_)

        TxtCGSTAmt.Text = 0
        TxtIGSTAmt.Text = 0
        TxtTtlTaxAmt.Text = 0
        TxtCommssnAmt.Text = 0
        TxtDiscAmt.Text = 0
        TxtTaxAmt.Text = 0

        TxtQty.Text = Val(Qty_)

        TaxExcldDP = Val(DP_)
        ' Commission per unit is rounded before use, e.g. DP 118 at 10% gives 11.8; for qty 3 that
        ' is 35.40 commission and a price of 106.2.
        If (ApplyCmmssn And (Val(CmmssnPer_) > 0)) Then
            '=========================< To get Tax Excluded Dealer Price >=========================
            TaxExcldDP = Round(((Val(DP_) * Val(CmmssnPer_) / 100)), 2)

            TxtCommssnAmt.Text = Round(Val(TaxExcldDP) * Val(Qty_), 2)

            TaxExcldDP = Val(DP_) - Val(TaxExcldDP)
            '============================================================================
        End If

        BasicRate = TaxExcldDP

        If Val(TaxExcldDP) > 0 Then
            '*************************** Calculate Commssn As T.Disc And Then T.Disc *************************
            Dim CalTDiscPer As String = ""
            Dim ProdWiseTDiscPer_ As Double = 0.0

            ' The returned string must hold at least four ";" fields: discount %, per-unit
            ' deduction, the commission-as-discount value and the commission mode letter.
            CalTDiscPer = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), Val(TxtPartyGroupId.Text), Val(TaxExcldDP), Val(TDiscPer_), Trim(IsKit_))

            Dim CalTDiscPer_Splt() As String = CalTDiscPer.Split(";")
            TxtDiscPer.Text = CalTDiscPer_Splt(0)
            CmmssnAsTDiscPer = CalTDiscPer_Splt(1)
            TxtCmmssnAsTDisc.Text = CalTDiscPer_Splt(2)
            TxtCommssnOn.Text = CalTDiscPer_Splt(3)

            TxtDiscAmt.Text = Round(Val(CmmssnAsTDiscPer) * Val(Qty_), 2)
            '***************************************************************************************************
        End If

        ' The deduction is skipped when it would drive the price below zero.
        If Val(TaxExcldDP) >= Val(CmmssnAsTDiscPer) Then
            TaxExcldDP = Round((Val(TaxExcldDP) - Val(CmmssnAsTDiscPer)), 2)
        End If

        TxtTaxExcldDP.Text = Val(TaxExcldDP)

        '=========================< To get Tax Excluded Dealer Price >=========================

        If ((Trim(TxtCommssnOn.Text) = "A") Or (Trim(TxtCommssnOn.Text) = "P")) Then    'Commssn on After T.Disc (A for After Commssn And P for Product wise commssn)
            ' Modes A and P strip tax from the price after the deduction, e.g. 106.2 with rates
            ' totalling 18 gives 90.00.
            TaxExcldDP = Round(((Val(TaxExcldDP) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_)))), 2)

            BasicRate = TaxExcldDP
        Else        'Commssn On Before T.Disc (B for Before Commssn)
            ' Mode B strips tax from BasicRate, the price before the deduction, and leaves the
            ' result unrounded.
            TDiscRs = ((Val(BasicRate) * 100) / (100 + (Val(TaxPer_) + Val(CGSTPer_) + Val(IGSTPer_))))

            TaxExcldDP = TDiscRs
        End If
        '=========================< To get Tax Excluded Dealer Price >=========================

        TaxAmt = Round((Val(TaxExcldDP) * Val(TaxPer_) / 100), 2)
        ' The first tax is rounded per unit before multiplying by quantity, e.g. 90 at 18% gives
        ' 16.2, times 3 gives 48.6. CGST and IGST below are rounded only after multiplying.
        TxtTaxAmt.Text = Round(Val(TaxAmt) * Val(Qty_), 2)

        CGSTAmt = (Val(TaxExcldDP) * Val(CGSTPer_)) / 100

        TxtCGSTAmt.Text = Round(Val(CGSTAmt) * Val(Qty_), 2)

        IGSTAmt = (Val(TaxExcldDP) * Val(IGSTPer_)) / 100

        TxtIGSTAmt.Text = Round(Val(IGSTAmt) * Val(Qty_), 2)

        TxtTtlTaxAmt.Text = Round((Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text)), 2)

        ' Amount is the tax-free unit price times quantity, e.g. 90 times 3 gives 270.
        TxtAmt.Text = Round((Val(TaxExcldDP) * Val(Qty_)), 2)

        ' The discount is already inside the unit price, so the discount-less amount equals the
        ' amount.
        TxtDiscLessAmt.Text = Round((Val(TxtAmt.Text)), 2)

        ' The line total adds back all three taxes, e.g. 270 plus 48.6 gives 318.6.
        TxtTotalAmt.Text = Round((Val(TxtTaxAmt.Text) + Val(TxtCGSTAmt.Text) + Val(TxtIGSTAmt.Text) + Val(TxtAmt.Text)), 2)
    End Sub
End Class
