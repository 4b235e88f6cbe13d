' Sets the tax rate and type on billing grid rows from the tax master, reads a form number's
' wallet and voucher balances into the form's text boxes, and drives the wallet, voucher and
' commission controls from them. Each lookup builds SQL text and fills a fresh DataSet through
' MyWs.RetrData. Get_VoucherBalance fills the voucher total, used and remaining boxes, and
' TxtCashAmt_TextChanged later compares them, so the voucher check box reflects whichever balance
' was loaded last.
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Returns False with a message when the product has no tax master row for the seller's state
    ''' code. Otherwise it writes the rate and type into row Rw's grid cells and returns True: type
    ''' "S" uses columns 8 and 9, and every other type uses columns 27 and 28.
    ''' </summary>
    Private Function LoadMemTax(ByVal Rw As Integer, ByVal IsTaxApplied As String) As Boolean
        Dim VatTax As Double
        Dim Ds As DataSet = New DataSet
        Dim TaxCal_Basis As Double 'Added for MRP->RP
        Dim TaxableValue As Double 'Added for MRP->RP
        Dim Qry As String
        Dim TaxType As String
        Dim TM_Ds As DataSet = New DataSet
        Dim StateCode_Doctor As Integer
        Dim SoldBy_StateCode As Integer
        ' Products with no TaxType in the product master are treated as "V". Apostrophes in the
        ' product id are doubled so the quoted literal stays intact.
        Qry = "Select a.ProdCode,a.ProdName,a.VatTax,a.CSTTax,Case When b.TaxType is Null then 'V' else b.TaxType end as TaxType,a.STax,a.AValue " & _
            "from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim((GridData.Cell(Rw, ClmNo_ProdId)).Text), "'", "''") & "' and a.StateCode='" & ModuleFun.SoldByStateCode & "' "

        MyWs.RetrData(Ds, "M_TaxMaster", Qry, DsnName, UserName, Passw)
        If (Ds.Tables("M_TaxMaster").Rows.Count > 0) Then
            TaxType = Ds.Tables("M_TaxMaster").Rows(0)("TaxType")
            TaxableValue = Ds.Tables("M_TaxMaster").Rows(0)("AValue") 'Added for Opt-RP
            ' When IsTaxApplied is anything other than "Y", the rate for a type "S" product
            ' becomes zero.
            If TaxType = "S" Then 'Added against TaxTyp "S"
                If IsTaxApplied = "Y" Then 'TaxApplied
                    VatTax = Val(Ds.Tables("M_TaxMaster").Rows(0)("STax"))
                Else 'TaxNotApplied
                    VatTax = "0"
                End If
                TaxType = "S"
                ' Example: AValue 60 and STax 5 give 100 - 60 = 40, then 40 * 5 / 100 = 2. Cell 8
                ' still receives the plain rate 5, because it is written before VatTax is
                ' replaced.
                TaxCal_Basis = 100 - TaxableValue 'Added for MRP->RP
                TaxCal_Basis = (TaxCal_Basis * VatTax) / 100 'Added for MRP->RP
                LoadMemTax = True
                GridData.Cell(Rw, 8).Text = CStr(VatTax)
                GridData.Cell(Rw, 9).Text = TaxType
                VatTax = TaxCal_Basis 'Added for MRP->RP
            Else
                ' A blank or non-numeric party state code gives 0, which is then replaced by the
                ' seller's state, so such a sale is taxed as same-state.
                StateCode_Doctor = CInt(Val(TxtPartyStateCode.Text))
                SoldBy_StateCode = ModuleFun.SoldByStateCode
                If Val(StateCode_Doctor) = 0 Then
                    StateCode_Doctor = CInt(Val(SoldBy_StateCode))
                End If
                ' Same state takes the VatTax rate as type "V"; a different state takes the CSTTax
                ' rate as type "C".
                If Val(StateCode_Doctor) = Val(SoldBy_StateCode) Then
                    VatTax = Ds.Tables("M_TaxMaster").Rows(0)("VatTax")
                    TaxType = "V"
                Else
                    VatTax = Ds.Tables("M_TaxMaster").Rows(0)("CSTTax")
                    TaxType = "C"
                End If
                ' Column 27 still receives the type even when the rate written here is forced to
                ' "0".
                If IsTaxApplied = "Y" Then 'TaxApplied
                    GridData.Cell(Rw, 28).Text = VatTax
                Else 'Tax Not Applied
                    GridData.Cell(Rw, 28).Text = "0"
                End If
                GridData.Cell(Rw, 27).Text = TaxType
                LoadMemTax = True
            End If

        Else
            MsgBox("VAT Not Registered", MsgBoxStyle.Information, "Billing")
            LoadMemTax = False
        End If
    End Function

    Private Sub TxtWalletAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtWalletAmt.LostFocus
        'If Wallet Amount = 0 OR Wallet Amount = '' then uncheck the Wallet check box
        If Val(TxtWalletAmt.Text) <= 0 Then
            ChkBxWallet.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the sum of all wallet ("W") amounts for the form in TxtWAvailBal. The return value is
    ''' -1 when a row came back and 0 when none did; it is not the balance itself.
    ''' </summary>
    Private Function Get_WalletBalance(ByVal FormNo_ As String) As Double
        Dim DS_Bal As New DataSet
        Dim Qry_Bal As String
        Dim WalletAvailBal As Double = 0.0

        'Get Wallet Balance for Selected FormNo
        Qry_Bal = "Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail " & _
                  "Where AType='W' AND FormNo='" & Replace(Trim(FormNo_), "'", "''") & "' Group By FormNo"
        If DS_Bal.Tables.Contains("GetWalletBal") Then
            DS_Bal.Tables("GetWalletBal").Clear()
        End If
        MyWs.RetrData(DS_Bal, "GetWalletBal", Qry_Bal, DsnName, UserName, Passw)
        If DS_Bal.Tables("GetWalletBal").Rows.Count > 0 Then
            TxtWAvailBal.Text = DS_Bal.Tables("GetWalletBal").Rows(0).Item("AvailBal")     'Wallet Available Balance
            WalletAvailBal = -1
        End If

        Return WalletAvailBal
    End Function

    ''' <summary>
    ''' Resets the four voucher boxes first, so a Flag below 1 returns False with every box showing
    ''' 0 and no query run.
    ''' </summary>
    Private Function Get_VoucherBalance(ByVal FormNo_ As String) As Boolean
        Dim DS_Bal As New DataSet
        Dim Qry_Bal As String
        Dim ValidDiscount As Boolean

        'Clear all Voucher Related Fields
        TxtVoucherAmt.Text = CStr(0)
        TxtVTtlDisc.Text = CStr(0)
        TxtVUsedDisc.Text = CStr(0)
        TxtVRemDisc.Text = CStr(0)
        If Flag < 1 Then
            Exit Function
        End If

        'Get Voucher Balance for Selected FormNo
        Qry_Bal = "SELECT * FROM ("

        ' For each form with voucher ("V") rows: TotalBal sums the positive amounts, AvailBal sums
        ' all amounts, and UsedBal is the absolute sum of negative amounts with EntryType "I".
        ' Example: entries +1000 and -300 (I) give total 1000, available 700 and used 300.
        Qry_Bal &= "Select F.FormNo,IsNull(T.TotalBal,0) as TotalBal,IsNull(U.UsedBal,0) as UsedBal,IsNull(A.AvailBal,0) as AvailBal FROM " & _
        "(Select Distinct FormNo From M_CouponSalesDetail Where AType='V') as F LEFT JOIN " & _
        "(Select FormNo,IsNull(Sum(Amount),0) as TotalBal From M_CouponSalesDetail" & _
        " Where AType='V' And Amount>0 Group By FormNo) as T ON F.FormNo=T.FormNo LEFT JOIN " & _
        "(Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail " & _
        "Where AType='V' Group By FormNo) as A ON F.FormNo=A.FormNo LEFT JOIN " & _
        "(Select FormNo,Abs(IsNull(Sum(Amount),0)) as UsedBal From M_CouponSalesDetail " & _
        "Where AType='V' And EntryType='I' And Amount<0 Group By FormNo) as U ON F.FormNo=U.FormNo"

        ' FormNo is compared as a number here, so non-numeric text becomes 0.
        Qry_Bal &= ") As A WHERE FormNo=" & Val(FormNo_) & ""
        If DS_Bal.Tables.Contains("GetVoucherBal") Then
            DS_Bal.Tables("GetVoucherBal").Clear()
        End If
        MyWs.RetrData(DS_Bal, "GetVoucherBal", Qry_Bal, DsnName, UserName, Passw)

        If DS_Bal.Tables("GetVoucherBal").Rows.Count > 0 Then
            TxtVTtlDisc.Text = DS_Bal.Tables("GetVoucherBal").Rows(0).Item("TotalBal")
            TxtVUsedDisc.Text = DS_Bal.Tables("GetVoucherBal").Rows(0).Item("UsedBal")
            TxtVRemDisc.Text = DS_Bal.Tables("GetVoucherBal").Rows(0).Item("AvailBal")

            TxtVoucherAmt.Text = CStr(Val(Voucher_SingleVValue_))

            'if less Discount amount than voucher value is entered for same Form No, than 'Error msg comes

            If Val(TxtVRemDisc.Text) = 0 Or Val(TxtVoucherAmt.Text) = 0 Or Val(TxtVoucherAmt.Text) > Val(TxtVRemDisc.Text) And (Val(TxtVoucherAmt.Text) > 0 And Val(TxtVRemDisc.Text) > 0) Then
                ValidDiscount = False
            Else
                ValidDiscount = True
            End If
        Else
            ValidDiscount = False
        End If

        'Discount is over
        If ValidDiscount = False And Val(FormNo_) > 0 And Val(TxtVoucherAmt.Text) > 0 And Val(TxtVTtlDisc.Text) > 0 And Val(TxtVRemDisc.Text) <= 0 Then
            MsgBox("Total Voucher/Coupon Discount has been used by Distributor.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Used!!!")
        End If

        'Not Eligible for Discount
        If ValidDiscount = False And Val(FormNo_) > 0 And Val(TxtVoucherAmt.Text) > 0 And Val(TxtVTtlDisc.Text) <= 0 And Val(TxtVRemDisc.Text) > 0 Then
            MsgBox("Voucher/Coupon Discount Not Available.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Not Available!!!")
        End If

        Return ValidDiscount
    End Function

    Private Sub TxtCashAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashAmt.TextChanged
        ' Example: with voucher value 200, total 1000 and used 300 (remaining 700), typing 250
        ' ticks the box and typing 150 clears it.
        If Val(TxtCashAmt.Text) >= Val(Voucher_SingleVValue_) And _
            Val(TxtVTtlDisc.Text) > Val(TxtVUsedDisc.Text) And _
            Val(TxtVRemDisc.Text) > 0 Then
            ChkBxVoucher.Checked = True
        Else
            ChkBxVoucher.Checked = False
        End If
    End Sub

    Private Sub TxtAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged
        ' Recomputes on every keystroke, always with type "V".
        LblCommssnRecvdAmt.Text = Calc_RecvdCommssnOnSale(Val(TxtAmount.Text), "V")
    End Sub

    Private Sub Show_CommssnOnSale()
        ' Both labels are shown or hidden together, following Commssn_RecvdOnSale.
        LblCommssnRecvd.Visible = Commssn_RecvdOnSale
        LblCommssnRecvdAmt.Visible = Commssn_RecvdOnSale
    End Sub

    Private Sub LblCommssnRecvdAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCommssnRecvdAmt.MouseHover
        ' The tooltip is cleared first, so an amount of zero or less leaves no stale text.
        ToolTip1.SetToolTip(LblCommssnRecvdAmt, "")
        If Val(TxtAmount.Text) > 0 Then
            ToolTip1.SetToolTip(LblCommssnRecvdAmt, Val(Commssn_RecvdOnSalePer) & "% Commission Received on Amount: " & Val(TxtAmount.Text) & "/-")
        End If
    End Sub

End Class
