' Fills in free offer quantities and tax columns for lines in the party bill grid, and handles
' small form events for date, payment, commission, wallet and tooltip display. GetOfferQty reads
' offer slabs through the MyWs data service, and LoadTax reads the ledger and tax tables cached in
' Mstr_DS. Both work on one grid row, Rw, and write their results back into that row's cells. Both
' rely on form-level state set elsewhere, such as PProdId, Offer_UID_, BillQty, OfferPartyCode and
' SoldByStateCode. The event handlers mostly recolour controls, set tooltips or call Reset_Form,
' ReSet_Paymode and Get_ProductDetail.
Imports System.Windows.Forms
Imports System.Data
Imports FlexCell

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Works out the free quantity for the offer line in row Rw and writes it to the row's quantity
    ''' cell. The offer slab rows come from the query built below, which joins child product
    ''' registration to the active offer master for this parent product, sub product and offer UID.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)
        Dim I As Double
        Dim Tmpstr As String
        Dim TmpIdx As Short
        Dim TmpBatchNo As String
        Dim TmpProdCode As String
        Dim FreeQty, Offer1Qty, Offer1FreeQty, TotalQty As Double
        Dim TmpDs As DataSet
        Dim TmpDt As DataTable
        TmpDt = New DataTable
        TmpDs = New DataSet
        TmpIdx = 0

        TmpBatchNo = Trim(GridData.Cell(Rw, ClmNo_BatchNo).Text)
        TmpProdCode = Trim(GridData.Cell(Rw, ClmNo_ProdId).Text)
        ' Quotes inside the product codes are doubled, so a code such as O'Neil stays one SQL
        ' literal.
        Tmpstr = "Select d.ParentProdQty,SubProdQty,TotalQty From " & Trim("ChildProductRegistration") & " as a," & Trim("M_NewOfferMaster") & " as d " & _
            "Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus " & _
            "And d.ActiveStatus='Y' And a.ParentProdId='" & Replace(PProdId, "'", "''") & "'" & _
            " and SubprodId='" & Replace(Trim(TmpProdCode), "'", "''") & "' " & _
        "AND d.UID='" & Offer_UID_ & "'"

        Try
            If TmpDs.Tables.Contains("Qty") Then
                TmpDs.Tables("Qty").Clear()
            End If
            MyWs.RetrData(TmpDs, "Qty", Tmpstr, DsnName, UserName, Passw)

            TmpIdx = TmpDs.Tables("Qty").Rows.Count
            ' When several slabs exist, the slab index is the count of grid rows, scanned from row
            ' 1 to the last row, that carry the same product, batch and offer UID. With a single
            ' slab the index becomes 0.
            If Val(TmpIdx) > 1 Then
                TmpIdx = 0
                For L As Short = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(L, ClmNo_ProdId).Text) = Trim(TmpProdCode) And Trim(GridData.Cell(L, ClmNo_BatchNo).Text) = Trim(TmpBatchNo) And Val(GridData.Cell(L, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        TmpIdx = TmpIdx + 1
                    End If
                Next
            Else
                TmpIdx = TmpIdx - 1
            End If

            ' The index wraps around the offer rows. For example, 2 offer rows and 3 matching grid lines give
            ' index 1.
            If TmpIdx >= TmpDs.Tables("Qty").Rows.Count Then
                TmpIdx = TmpIdx Mod TmpDs.Tables("Qty").Rows.Count
            End If
            Offer1Qty = CDbl(TmpDs.Tables("Qty").Rows(TmpIdx)("ParentProdQty"))
            Offer1FreeQty = CDbl(TmpDs.Tables("Qty").Rows(TmpIdx)("SubProdQty"))
            TotalQty = CDbl(TmpDs.Tables("Qty").Rows(TmpIdx)("TotalQty"))

            ' For a multi-offer product, the slab's free and total quantities are scaled by
            ' MultiOffrFreeQtyTm only when Call_MultiOffrFreeQtyTm is set. Otherwise they are used
            ' once.
            If Is_MultiOfferProd = True Then
                If Call_MultiOffrFreeQtyTm = True Then
                    FreeQty = MultiOffrFreeQtyTm * Offer1FreeQty
                    TotalQty = MultiOffrFreeQtyTm * TotalQty
                Else
                    FreeQty = 1 * Offer1FreeQty
                    TotalQty = 1 * TotalQty
                End If
            Else
                ' Only whole multiples of the slab's parent quantity earn free goods. For example,
                ' BillQty 7 with ParentProdQty 3 gives Floor(2.33) = 2, and a SubProdQty of 2 then
                ' gives FreeQty 4.
                I = BillQty / Offer1Qty
                I = Math.Floor(I)
                FreeQty = I * Offer1FreeQty
                TotalQty = I * TotalQty
            End If

            GridData.Cell(Rw, ClmNo_Qty).Text = CStr(FreeQty)
        Catch ex As Exception
            ' Any failure, such as an empty result or a non-numeric column, is reported with the "
            ' getoffrqty" suffix, and the quantity cell is left unchanged.
            MsgBox(ex.Message & " getoffrqty")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the GST rate for the product in row Rw from the party's state and the seller's
    ''' state, then writes the rate, amount split and tax type into fixed grid columns.
    ''' </summary>
    Private Function LoadTax(ByVal Rw As Integer) As Boolean

        Dim J As Integer
        Dim TaxType As String
        Dim TmpDs As DataSet
        Dim TmpDt, Tmpdt1, Tmpdt2 As DataTable
        Dim TmpDr As DataRow
        Dim CSTax, CSTaxAmt, VatTaxAmt As Double
        Dim drLedger() As DataRow
        Dim STateCode As Integer
        Tmpdt1 = New DataTable
        Tmpdt2 = New DataTable
        TmpDt = New DataTable
        TmpDs = New DataSet
        CSTaxAmt = 0
        TaxType = "E"
        CSTax = 0
        VatTaxAmt = 0

        ' When OfferFlagForm is 4 the lookup is skipped. CSTax and CSTaxAmt then stay 0 and the
        ' tax type stays "E" for the cell writes at the end.
        If OfferFlagForm = 4 Then
        Else
            TmpDs.Clear()
            TmpDs.Merge(Mstr_DS.Tables("M_LedgerMaster"))
            TmpDs.Merge(Mstr_DS.Tables("M_TaxMaster"))

            Tmpdt1 = TmpDs.Tables("M_LedgerMaster").Clone()
            ' If the party code matches several ledger rows, the state code from the last one is
            ' used.
            drLedger = TmpDs.Tables("M_LedgerMaster").Select("PartyCode='" & OfferPartyCode & "'")
            For L As Integer = 0 To drLedger.Length - 1
                TmpDr = drLedger(L)
                Tmpdt1.ImportRow(TmpDr)
                STateCode = CInt(TmpDr("StateCode"))
            Next

            ' A state code of 0 also covers a party with no ledger row. Tax is then left at its
            ' defaults after the warning.
            If Val(STateCode) = 0 Then
                MsgBox("Party State Not Found!!!" & vbCrLf & "Tax will not calculate.", MsgBoxStyle.Critical, "Please Check!!!")
            Else
                If TmpDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
                    Dim DR() As DataRow
                    Try
                        DR = TmpDs.Tables("M_TaxMaster").Select("ProdCode='" & Trim(GridData.Cell(Rw, ClmNo_ProdId).Text) & "'")
                        For L As Integer = 0 To DR.Length - 1
                            TmpDr = DR(L)
                            J = 0
                            VatTaxAmt = 0
                            ' A party in the same state as the seller gets STax as the rate with
                            ' the CSTTax amount, marked "CS". Any other state gets VATTax, marked
                            ' "I". If several tax rows match the product, the last one decides.
                            If STateCode = SoldByStateCode Then
                                CSTax = TmpDr("STax")
                                CSTaxAmt = TmpDr("CSTTax")
                                TaxType = "CS"
                            Else
                                CSTax = TmpDr("VATTax")
                                CSTaxAmt = 0
                                TaxType = "I"
                            End If
                        Next L
                        GridData.Cell(Rw, 8).Text = CStr(CSTax)

                    Catch ex As Exception
                        MsgBox("Error: While check offer products tax." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Tax Not Found!!!")
                    End Try
                End If
            End If
        End If

        ' The CGST/SGST or IGST split is chosen by the form's TxtTaxType box, not by the TaxType
        ' found above. Column 27 is still filled from TaxType, so the two can disagree.
        If Trim(UCase(TxtTaxType.Text)) = Trim(UCase("CS")) Then
            GridData.Cell(Rw, 28).Text = CStr(Val(CSTax))  'SGST=CGST
            GridData.Cell(Rw, ClmNo_CGST).Text = CStr(Val(CSTaxAmt)) 'CGST
            GridData.Cell(Rw, ClmNo_IGST).Text = CStr(0) 'IGST

        Else
            GridData.Cell(Rw, ClmNo_IGST).Text = CStr(Val(CSTax)) 'IGST
            GridData.Cell(Rw, 28).Text = CStr(0) 'SGST=CGST
            GridData.Cell(Rw, ClmNo_CGST).Text = CStr(0) 'CGST
        End If
        GridData.Cell(Rw, 27).Text = Trim(TaxType)
    End Function

    Private Sub DTPDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPDate.Validated
        ' Both dates are formatted as yyyy-MM-dd, so comparing the strings gives the same order as
        ' comparing the calendar dates.
        If Format(DTPDate.Value, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
            MsgBox("Bill Date Can't Be Past Date.", MsgBoxStyle.Critical, "Invalid Date!!!")
            DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
            DTPDate.Focus()
        End If
    End Sub

    Private Sub CmbBillType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBillType.LostFocus
        ' Runs on every focus loss, even when the bill type was not changed, so leaving the combo
        ' clears the form each time.
        Reset_Form(True, True)
    End Sub

    Private Sub TxtAmount_TextChanged(sender As Object, ByVal e As EventArgs) Handles TxtAmount.TextChanged
        ' Recomputes the commission label on each keystroke, using Val of the amount and the
        ' selected invoice type.
        LblCommssnRecvdAmt.Text = Calc_RecvdCommssnOnSale(Val(TxtAmount.Text), Trim(CmbInvoiceType.SelectedValue))
    End Sub

    Private Sub Show_CommssnOnSale()
        LblCommssnRecvd.Visible = Commssn_RecvdOnSale
        LblCommssnRecvdAmt.Visible = Commssn_RecvdOnSale
    End Sub

    Private Sub LblCommssnRecvdAmt_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblCommssnRecvdAmt.MouseHover
        ' The tooltip is cleared first, so a zero, negative or blank amount shows no stale text.
        ToolTip1.SetToolTip(LblCommssnRecvdAmt, "")
        If Val(TxtAmount.Text) > 0 Then ToolTip1.SetToolTip(LblCommssnRecvdAmt, Val(Commssn_RecvdOnSalePer) & "% Commission Received on Amount: " & Val(TxtAmount.Text) & "/-")
    End Sub

    Private Sub ChkBxSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxSMS.CheckedChanged
        If ChkBxSMS.Checked = True Then
            ChkBxSMS.ForeColor = Color.RoyalBlue
        Else
            ChkBxSMS.ForeColor = Color.Firebrick
        End If
    End Sub

    Private Sub TxtCashAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashAmt.TextChanged
        ' The flag is cleared before ReSet_Paymode runs, so the reset and message happen once per
        ' delete, not on every later negative value.
        If Val(TxtCashAmt.Text) < 0 And Is_ProductDeleting = True Then
            Is_ProductDeleting = False
            ReSet_Paymode()
            MsgBox("Due to product Modify/delete, Payment detail has been reset." & vbCrLf & _
                   "Kindly refill payment detail (PAYMODE) again.", MsgBoxStyle.Information, "Re-Fill Paymode!!!")
        End If
    End Sub

    Private Sub CmbBatchNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBatchNo.LostFocus
        ' The product lookup is skipped for a blank batch and for any batch text containing "none"
        ' in any letter case.
        If CmbBatchNo.Text <> "" And Not UCase(CmbBatchNo.Text).Contains("NONE") Then Get_ProductDetail(False, False)
    End Sub

    Private Sub LblWalletBal_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblWalletBal.MouseHover
        ToolTip1.SetToolTip(sender, "Party Wallet Balance: " & Val(sender.text))
    End Sub

    Private Sub LblWalletBal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblWalletBal.TextChanged
        ' A balance below 10000 shows red. Exactly 10000 or more shows green.
        If Val(sender.text) < Val(10000) Then
            sender.ForeColor = Color.Red
        Else
            sender.ForeColor = Color.Green
        End If
    End Sub

    Private Sub TxtRecvAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRecvAmt.TextChanged
        ' For example, receiving 500 against a net payable of 437.50 shows 62.5 to return. Paying
        ' the exact amount or less shows 0.
        If Val(TxtRecvAmt.Text) > Val(TxtNetPayable.Text) Then
            LblRetToCust.Text = Math.Round(Val(TxtRecvAmt.Text) - Val(TxtNetPayable.Text), 2)
        Else
            LblRetToCust.Text = 0
        End If
    End Sub

    Private Sub LblSGST_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblSGST.MouseHover, LblSGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "State Goods And Service Tax/Union Territory Goods And Service Tax")
    End Sub

    Private Sub LblCGST_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblCGST.MouseHover, LblCGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Central Goods And Service Tax")
    End Sub

    Private Sub LblIGST_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblIGST.MouseHover, LblIGSTAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Integrated Goods And Service Tax")
    End Sub

    Private Sub LblTotalTaxAmt_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LblTotalTaxAmt.MouseHover
        ToolTip1.SetToolTip(sender, "Total of Amount & Tax Amount")
    End Sub

    Private Sub CmbProductType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbProductType.LostFocus
        Reset_Form(True, True)
    End Sub

    Private Sub ChkBxGenGSTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxGenGSTR.CheckedChanged
        If sender.Checked = True Then
            sender.ForeColor = Color.RoyalBlue
        Else
            sender.ForeColor = Color.Firebrick
        End If
    End Sub

    Private Function Check_MinStock() As Boolean
        ' Starts as True, so if the stock check throws, the exception is ignored and the bill is
        ' treated as having sufficient stock.
        Check_MinStock = True
        Try
            Check_MinStock = ItHas_Sufficient_Minimum_StockValue(SoldBy, Val(TxtTotalAmount.Text))
        Catch ex As Exception
        End Try
    End Function

End Class
