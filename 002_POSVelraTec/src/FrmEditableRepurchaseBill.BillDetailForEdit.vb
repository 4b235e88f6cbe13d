' Holds the editable repurchase bill's grid layout, its resets and the lookups behind line and
' payment values: extra discount, offer free quantity, tax split, and the wallet, voucher, EPP,
' cash-back and coupon-discount balances of a form number. Get_BillDetail_For_Edit reads one saved
' bill in a three-statement batch and spreads it over the header boxes, the grid from row 1 and
' the payment checkboxes, after ReSet_Paymode has cleared the payment section. GetOfferQty and
' LoadMemTax write straight into a grid row, so that row must already hold the product id, batch
' and offer uid. Queries go through MyWs.RetrData with SQL built from text, or through
' parameterized commands on the shared Cnn, which is opened when closed or broken and is not
' closed here.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Sets up the 45 bill columns of GridData (header row plus one blank line). The numbers match
    ''' the ClmNo_ constants; a width of 0 keeps a column's value out of view.
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;MRP;DP;Rate;Batch No;Barcode;B.V.;C.V.;P.V.;R.P.;FPoint;Qty;Total B.V.;Total C.V.;Total P.V.;Total R.P.;Total FPoint;" & _
                                 "VDisc.;Total VDisc.;Disc(%);Disc Amt;Commssn(%);Commssn Amt;Net Amount;Taxable Amt;Tax Type;SGST(%);SGST Amt;Total Amount;DP1;Offer UID;Offer Row;" & _
                                 "IsKit;Prod Type;IsCommssnAsTDisc;CommssnOn;IsVoucherProd;HSN Code;UOM;CGST(%);CGST Amt;IGST(%);IGST Amt;Total Tax Amt"
        ' Widths follow the header order from column 1. Here Taxable Amt (26th) and DP1 (31st) are
        ' 0, so the NetAmount and DP1 values that Get_BillDetail_For_Edit writes there are kept
        ' but not shown; C.V. (9th) is hidden while B.V. and P.V. beside it show at 50.
        Dim Wdth_Name As String = "70;180;60;60;60;80;90;50;0;50;0;0;50;60;0;60;0;0;0;0;55;60;0;0;80;0;40;50;60;90;0;0;0;0;0;0;0;0;70;40;50;60;50;60;70"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

    Private Sub ReSet_Paymode()
        ' Every box is ticked first so that clearing it below always raises its CheckedChanged.
        ChkBxBank.Checked = True
        ChkBxChq.Checked = True
        ChkBxDD.Checked = True
        ChkBxDrCrCard.Checked = True
        ChkBxVoucher.Checked = True
        ChkBxWallet.Checked = True
        ChkBxCredit.Checked = True

        ChkBxBank.Checked = False
        ChkBxChq.Checked = False
        ChkBxDD.Checked = False
        ChkBxDrCrCard.Checked = False
        ChkBxVoucher.Checked = False
        ChkBxWallet.Checked = False
        ChkBxCredit.Checked = False

        ' The cheque and DD dates take ServerDate as last loaded; Reset_Form calls Get_ServerDate
        ' before it calls this.
        TxtNarration.Text = ""
        LblActvBankName.Text = ""
        DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblTotalPay.Text = 0
        ' The pay mode link gets back its resting text, stored in its Tag.
        LnkLblPayMode.Text = LnkLblPayMode.Tag
        PnlPayMode.Visible = False
        IsCall_CheckCardPrcss_ = False
    End Sub

    ''' <summary>
    ''' Returns the form to a new bill. Clear_WidOut_IDDtl True keeps the identity boxes named below
    ''' and also keeps the pin-point, EPP, password and cash-back state; Clear_GridData True brings
    ''' the grid back to one blank line; Call_ResetPayMode False leaves the ticked pay modes and
    ''' their amounts alone, though the panel is still hidden and cash still set to 0.
    ''' </summary>
    Public Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False, Optional ByVal Clear_WidOut_IDDtl As Boolean = False, Optional ByVal Call_ResetPayMode As Boolean = True)
        Dim Con As Control

        BtnSave.Text = "&Save "

        ' Only text boxes placed directly on PnlBorder are cleared.
        For Each Con In PnlBorder.Controls
            If TypeOf Con Is TextBox Then
                If Clear_WidOut_IDDtl = True Then
                    ' A partial reset keeps the bill being edited, the reference, party, form number, mobile, search type
                    ' and password, so the next bill stays on the same party.
                    If Con.Name = "TxtBillNo" Or Con.Name = "TxtRefNo" Or Con.Name = "TxtPartyCode" Or Con.Name = "TxtPartyName" Or Con.Name = "TxtPartyStateCode" Or Con.Name = "TxtPartyGroupId" Or Con.Name = "TxtFormNo" Or Con.Name = "TxtMobileNo" Or Con.Name = "TxtSType" Or Con.Name = "TxtPassword" Then
                    Else
                        Con.Text = ""
                        Con.AccessibleDescription = ""
                    End If
                Else
                    Con.Text = ""
                    Con.AccessibleDescription = ""
                End If
            End If
        Next

        IsCall_CheckCardPrcss_ = False

        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblRetToCust.Text = 0
        ' The available-quantity label returns to its resting text, kept in its Tag.
        LblAvailQty.Text = LblAvailQty.Tag

        LVItem.Visible = False
        LblTotalRecords.Visible = False

        PnlPayMode.Visible = False

        TxtRefNo.Focus()
        TxtRefNo.SelectAll()

        TxtCashAmt.Text = 0

        If Call_ResetPayMode = True Then ReSet_Paymode()

        ' Only a full reset drops the party-related state: pin-point group, EPP, the stored
        ' password with its box disabled, and cash back.
        If Clear_WidOut_IDDtl = False Then
            IsDist_IsPinPoint = "N"
            GroupId_PinPoint = 0

            ChkBxEPP.Checked = False
            Dist_Passwd = ""
            TxtPassword.Enabled = False

            ChkBxUseCashBack.Checked = False
        End If

        ' The voucher-product flag and the search type go back to "N" and "P" on every reset,
        ' partial or full.
        IsVocherProd_ = "N"
        TxtSType.Text = "P"

        Obj_Cls.Combo_None(CmbBatchNo, Me)

        BtnAdd.Text = BtnAdd.Tag
        BtnAdd.AccessibleDescription = ""

        ' The running BV total starts again from 0 for the next bill.
        TotalBV_ = 0

        ' The seller's wallet balance is reloaded for SoldBy with type "A" on every reset.
        Get_PartyWalletBalance(Trim(SoldBy), "A")

        If Clear_GridData = True Then Clear_GridRows(GridData, 3, False)
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line and its batch list. The barcode and product
    ''' name boxes keep what was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        ' Next to the other bill forms' lists this one also clears TxtDP1 and the CGST/IGST boxes,
        ' matching this grid's DP1 and GST columns.
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtDP1, TxtQty, TxtAmt, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtBV, TxtCV, TxtPV, TxtRP, TxtFPoint, TxtVDiscount, _
                                      TxtCommssn, TxtCommssnAmt, TxtTaxExcldDP, TxtTaxType, TxtTaxPer, TxtTaxAmt, TxtCGSTPer, TxtCGSTAmt, TxtIGSTPer, TxtIGSTAmt, TxtTtlTaxAmt, TxtTotalAmt, _
                                      TxtCmmssnAsTDisc, TxtCommssnOn, TxtHSNCode, TxtUOM}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
        Obj_Cls.Combo_None(CmbBatchNo, Me)
    End Sub

    Private Sub Show_CommssnOnSale()
        ' Both commission-received labels show only when Commssn_RecvdOnSale is true.
        Me.LblCommssnRecvd.Visible = Commssn_RecvdOnSale
        Me.LblCommssnRecvdAmt.Visible = Commssn_RecvdOnSale
    End Sub

    Private Function GetExtraDiscount(ByVal ProdId As String) As String
        Dim ChkExtraTbl As New DataSet
        ' "0" when the group and product pair has no row.
        Dim RtnVal As String = 0
        Dim SelectCmd As String
        ' The group id passes through Val, so a blank group box looks up group 0; the product id
        ' has its quotes doubled for the SQL literal.
        SelectCmd = "Select ExtraDiscount From M_ExtraDiscount Where GroupId='" & Val(TxtPartyGroupId.Text) & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(ChkExtraTbl, "M_ExtraDiscount", SelectCmd, DsnName, UserName, Passw)
        If ChkExtraTbl.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            ' Only the first row is used if the pair has more than one.
            RtnVal = ChkExtraTbl.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        End If
        Return RtnVal
    End Function

    ''' <summary>
    ''' Sets the quantity cell of row Rw to the free quantity of an offer slab. Slabs are the active
    ''' rows linking parent PProdId to the row's product under Offer_UID_; the slab picked depends
    ''' on how many grid rows already carry this product, batch and offer.
    ''' </summary>
    Private Sub GetOfferQty(ByVal Rw As Integer)
        Dim RemBal As Double
        Dim OfferDs As New DataSet
        Dim i As Int16 = 0
        Dim SQ As String
        ' This value is read from the batch column, so slabs are told apart by batch number.
        Dim SlabMRP As String = Trim(GridData.Cell(Rw, ClmNo_BatchNo).Text)
        Dim ProdId As String = Trim(GridData.Cell(Rw, ClmNo_ProdId).Text)
        Dim TotParentProdQTY, TotSubProdQty, TotalTotQty, Y As Double
        Dim J As Int16

        SQ = "Select d.ParentProdQty,SubProdQty,TotalQty From ChildProductRegistration as a,M_NewOfferMaster as d Where a.UId=d.UId And a.ActiveStatus=d.ActiveStatus And d.ActiveStatus='Y' And a.ParentProdId='" & Replace(PProdId, "'", "''") & "' and SubprodId='" & Replace(Trim(ProdId), "'", "''") & "' AND d.UID='" & Offer_UID_ & "'"
        Try
            MyWs.RetrData(OfferDs, "Qty", SQ, DsnName, UserName, Passw)
            i = OfferDs.Tables("Qty").Rows.Count
            ' With several slabs, the slab used is the count of grid rows already holding this
            ' product, batch and offer. With one slab, i becomes 0.
            If Val(i) > 1 Then
                i = 0
                ' Rows 1 to the last are all scanned, so Rw itself counts once its offer uid cell
                ' matches.
                For J = 1 To GridData.Rows - 1
                    If Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(ProdId) And Trim(GridData.Cell(J, ClmNo_BatchNo).Text) = Trim(SlabMRP) And Val(GridData.Cell(J, ClmNo_OfferUID).Text) = Offer_UID_ Then
                        i = i + 1
                    End If
                Next
            Else
                ' With no slab row i becomes -1; reading Rows(-1) then throws, the Catch shows the
                ' message and the quantity cell keeps its value.
                i = i - 1
            End If
            ' The count wraps round the slabs: with 3 slabs and 4 matching rows, i = 4 Mod 3 = 1,
            ' the second slab.
            If i >= OfferDs.Tables("Qty").Rows.Count Then
                i = i Mod OfferDs.Tables("Qty").Rows.Count
            End If
            TotParentProdQTY = OfferDs.Tables("Qty").Rows(i).Item("ParentProdQty")
            TotSubProdQty = OfferDs.Tables("Qty").Rows(i).Item("SubProdQty")
            TotalTotQty = OfferDs.Tables("Qty").Rows(i).Item("TotalQty")

            If Is_MultiOfferProd = True Then
                ' For a multi-offer product the free quantity is SubProdQty, multiplied by
                ' MultiOffrFreeQtyTm only when Call_MultiOffrFreeQtyTm is set; BillQty is not
                ' used.
                If Call_MultiOffrFreeQtyTm = True Then
                    Y = (MultiOffrFreeQtyTm * TotSubProdQty)
                Else
                    Y = (1 * TotSubProdQty)
                End If
            Else
                ' Free quantity is given per whole multiple of the parent quantity.
                RemBal = Floor(BillQty / TotParentProdQTY)
                ' Example: BillQty 7, ParentProdQty 3 and SubProdQty 1 give Floor(7 / 3) = 2 and a
                ' free quantity of 2.
                Y = (RemBal * TotSubProdQty)
            End If
            GridData.Cell(Rw, ClmNo_Qty).Text = Y
        Catch ex As Exception
            MsgBox(ex.Message & " getoffrqty")
        End Try
    End Sub

    'Update Tax-related Values in the Billing GridData
    Private Function LoadMemTax(ByVal Rw As Integer, ByVal IsTaxApplied As String) As Boolean
        Dim TaxDs As New DataSet
        Dim PercFigure1, PercFigure2 As Double
        Dim SQ As String
        Dim partyStateCode, soldByStCode As Integer
        Dim saleTaxType As String = "E"
        ' Untaxed rows and seller invoice type "S" are marked exempt and all rates are zeroed.
        If IsTaxApplied = "N" Or Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
            ' In this grid's layout column 27 is Tax Type and column 28 is SGST(%).
            GridData.Cell(Rw, 27).Text = saleTaxType
            GridData.Cell(Rw, 28).Text = 0
            GridData.Cell(Rw, ClmNo_CGST).Text = 0
            GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Return True
        End If
        ' The product's tax rates come from M_TaxMaster joined to M_ProductMaster on the product
        ' id; only the first row is read.
        SQ = "Select a.ProdCode,a.VatTax,a.CSTTax,a.STax From M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim(GridData.Cell(Rw, ClmNo_ProdId).Text), "'", "''") & "'"
        MyWs.RetrData(TaxDs, "M_TaxMaster", SQ, DsnName, UserName, Passw)
        If TaxDs.Tables("M_TaxMaster").Rows.Count > 0 Then
            partyStateCode = Val(TxtPartyStateCode.Text)
            soldByStCode = SoldByStateCode
            ' A blank party state code is treated as a sale within the seller's own state.
            If Val(partyStateCode) = Val(0) Then partyStateCode = Val(soldByStCode)
            ' Example: party state code 0 with seller state 9 becomes 9, a same-state sale, so
            ' type "CS" with SGST(%) from STax and CGST(%) from CSTTax; party state 7 gives type
            ' "I" with IGST(%) from the VatTax column and the other two rates at 0.
            If Val(partyStateCode) = Val(soldByStCode) Then
                PercFigure1 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("STax"))
                PercFigure2 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("CSTTax"))
                saleTaxType = "CS"
            Else
                PercFigure1 = Val(TaxDs.Tables("M_TaxMaster").Rows(0).Item("VATTax"))
                PercFigure2 = 0
                saleTaxType = "I"
            End If
            ' Only the rates are written here; no tax amounts are worked out in this function.
            If Trim(UCase(saleTaxType)) = Trim(UCase("CS")) Then
                GridData.Cell(Rw, 28).Text = Val(PercFigure1)
                GridData.Cell(Rw, ClmNo_CGST).Text = Val(PercFigure2)
                GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Else
                GridData.Cell(Rw, ClmNo_IGST).Text = Val(PercFigure1)
                GridData.Cell(Rw, 28).Text = 0
                GridData.Cell(Rw, ClmNo_CGST).Text = 0
            End If
            GridData.Cell(Rw, 27).Text = saleTaxType
            Return True
        Else
            ' Without a tax row the grid row is left unchanged and False is returned.
            MsgBox("Tax Not Registered.", MsgBoxStyle.Information, "Billing")
            Return False
        End If
    End Function

    ''' <summary>
    ''' The balance is the sum of Amount for this form number and type ("W" wallet, "V" voucher),
    ''' shown in the type's available-balance box. When OnlyCheckBalance_EnterUsingAmt is non-zero,
    ''' the call only checks that amount against the balance.
    ''' </summary>
    Private Function Get_WalletBalance(ByVal FormNo_ As String, Optional ByVal AType_ As String = "W", Optional ByVal OnlyCheckBalance_EnterUsingAmt As Double = 0) As Boolean
        Dim WalletBal As Double = 0
        Dim WalletBalDs As New DataSet
        Dim Query As String
        Dim Status As Boolean = False

        ' Any type other than "W" or "V" is refused before the query runs.
        If AType_ <> "W" And AType_ <> "V" Then
            MsgBox("Entered Invalid Type.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Invalid!!!")
            Return False
        End If
        ' The sum is grouped by form number, so a form with no rows returns no row and the balance
        ' stays 0.
        Query = "Select FormNo,IsNull(Sum(Amount),0) as AvailBal From M_CouponSalesDetail Where AType='" & AType_ & "' AND FormNo='" & Replace(Trim(FormNo_), "'", "''") & "' Group By FormNo"
        MyWs.RetrData(WalletBalDs, "GetWalletBal", Query, DsnName, UserName, Passw)
        If WalletBalDs.Tables("GetWalletBal").Rows.Count > 0 Then
            WalletBal = WalletBalDs.Tables("GetWalletBal").Rows(0).Item("AvailBal")
        End If
        ' In check mode no balance box is updated. Example: balance 500 and amount 600 show the
        ' message and return False; amount 500 returns True.
        If Not (Val(OnlyCheckBalance_EnterUsingAmt) = 0) Then
            If Val(OnlyCheckBalance_EnterUsingAmt) > Val(WalletBal) Then
                MsgBox(IIf(AType_ = "W", "Insufficient Wallet Balance.", "Insufficient Voucher Balance."), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Please Check!!!")
            Else
                Status = True
            End If
        ElseIf AType_ = "W" Then
            ' The wallet returns True only for a positive balance; the voucher even for zero.
            If Val(WalletBal) > 0 Then
                ' A zero or negative wallet balance leaves TxtWAvailBal as it was.
                TxtWAvailBal.Text = Val(WalletBal)
                Status = True
            End If
        Else
            ' A negative voucher balance is shown as 0.
            TxtVAvailBal.Text = IIf(Val(WalletBal) < 0, 0, Val(WalletBal))
            Status = True
        End If

        Return Status
    End Function

    ''' <summary>
    ''' EPP balance of the form number: the sum of its M_CouponSalesDetail rows of type "E", shown in
    ''' TxtEPPAvailBal. True only for a balance above 0, as for the wallet.
    ''' </summary>
    Private Function Get_EPPBalance(ByVal FormNo_ As String) As Boolean
        Dim Cmd As New SqlCommand("Select IsNull(Sum(Amount),0) From M_CouponSalesDetail Where AType='E' AND FormNo=@FormNo", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", Trim(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        ' Appending "" turns a Nothing or DBNull result into "", which Val reads as 0.
        Dim EPPBal As Double = Val(Cmd.ExecuteScalar() & "")
        ' A negative balance is shown as 0 but still returns False, since the return uses the
        ' unclamped value.
        TxtEPPAvailBal.Text = IIf(EPPBal < 0, 0, EPPBal)
        Return EPPBal > 0
    End Function

    ''' <summary>
    ''' Cash-back balance of the form number: what its bills earned less what they used
    ''' (TrnBillMain.CashBackEarned - CashBackUsed), shown in TxtCBAvailBal. True only for a balance
    ''' above 0.
    ''' </summary>
    Private Function Get_CashBackBalance(ByVal FormNo_ As String) As Boolean
        Dim Cmd As New SqlCommand("Select IsNull(Sum(CashBackEarned),0)-IsNull(Sum(CashBackUsed),0) From TrnBillMain Where FormNo=@FormNo", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", Trim(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        ' Example: 300 earned and 120 used give 180, shown and returned as True; 100 earned and
        ' 150 used show 0 and return False.
        Dim CBBal As Double = Val(Cmd.ExecuteScalar() & "")
        TxtCBAvailBal.Text = IIf(CBBal < 0, 0, CBBal)
        Return CBBal > 0
    End Function

    ''' <summary>
    ''' False when the distributor's joining package (M_MemberMaster.KitId) has no coupon discount
    ''' row in M_MaxDiscount. Otherwise loads the package's voucher value, minimum bill and maximum
    ''' discount, and sets IsUsed_TotalCouponDisc once the coupon discount of his bills reaches
    ''' that maximum.
    ''' </summary>
    Private Function CheckDiscount(ByVal FormNo_ As Integer) As Boolean
        Dim Ds As New DataSet
        ' Only the package's M_MaxDiscount row with ProdId '0' is read; UsedDisc sums
        ' CouponDiscAmt over every TrnBillMain row of the form number.
        Dim Cmd As New SqlCommand("Select d.MaxDiscount,d.VValue,d.MinAmt,(Select IsNull(Sum(CouponDiscAmt),0) From TrnBillMain Where FormNo=@FormNo) as UsedDisc " & _
                                  "From M_MemberMaster m INNER JOIN M_MaxDiscount d ON d.PackageId=m.KitId Where m.FormNo=@FormNo And d.ProdId='0' And d.ActiveStatus='Y'", Cnn)
        Cmd.Parameters.AddWithValue("@FormNo", CStr(FormNo_))
        If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
        Dim DAdp As New SqlDataAdapter(Cmd)
        DAdp.Fill(Ds, Tbl_MaxDiscount)
        If Ds.Tables(Tbl_MaxDiscount).Rows.Count = 0 Then Return False
        MaxDiscount = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("MaxDiscount"))
        VValue = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("VValue"))
        MBillAmt = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("MinAmt"))
        lblVValue.Text = VValue
        lblBillAmt.Text = MBillAmt
        LblMaxDiscount.Text = MaxDiscount
        ' Example: MaxDiscount 200 with 200 already used sets the flag; 150 used leaves it False.
        ' A maximum of 0 with nothing used also sets it, since 0 >= 0.
        IsUsed_TotalCouponDisc = Val(Ds.Tables(Tbl_MaxDiscount).Rows(0).Item("UsedDisc")) >= MaxDiscount
        Return True
    End Function

    ''' <summary>
    ''' Loads one repurchase bill for editing, found by the user-facing bill number and session id.
    ''' It fills the header fields, the item grid and the payment controls.
    ''' </summary>
    Private Sub Get_BillDetail_For_Edit(ByVal P_SBillNo As String, ByVal P_FSessId As Short)
        ' Val of a blank or non-numeric entry is 0, so such entries stop here with the message.
        If Val(P_SBillNo) <= 0 Then
            MsgBox("Plesae Enter Bill No.", MsgBoxStyle.Exclamation, "Invalid!!!")
            TxtSearchBillNo.Focus()
            Exit Sub
        End If
        PnlAddress.Visible = False
        ' The payment section is cleared first so that only the modes of this bill end up ticked.
        ReSet_Paymode()
        Cursor = Cursors.WaitCursor
        Dim DsBillDetail As New DataSet, DTName1 As String = "GtBllDt"
        TxtBillToAdrs.Text = ""
        TxtShipToAdrs.Text = ""
        ' A bill is found only when it is a receive ("R") bill of this seller, in the given
        ' session, with that user bill number and an IsGSTR flag equal to
        ' ChkBxGenGSTR.AccessibleName.
        Dim LsWhrClm As String = "a.IsReceive='R' AND a.SoldBy='" & Trim(SoldBy) & "' AND a.FSessId=" & Val(P_FSessId) & " AND a.UserSBillNo=" & Val(P_SBillNo) & " AND a.IsGSTR='" & Trim(ChkBxGenGSTR.AccessibleName) & "'"
        ' The same filter for the line and payment statements: b is TrnBillMain and a is the
        ' detail table, so SoldBy and FSessId are matched on the detail rows.
        Dim LsWhrClm1 As String = "b.IsReceive='R' AND a.SoldBy='" & Trim(SoldBy) & "' AND a.FSessId=" & Val(P_FSessId) & " AND b.UserSBillNo=" & Val(P_SBillNo) & " AND b.IsGSTR='" & Trim(ChkBxGenGSTR.AccessibleName) & "'"
        ' Three statements in one batch, read back as Tables(0), Tables(1) and Tables(2).
        Sql = "SELECT a.FSessId,a.SBillNo,a.BillNo,a.UserSBillNo,a.UserBillNo,a.BillDate,a.FCode,a.FormNo,a.PartyName,a.TaxAmount,a.Discount,a.BvValue,a.PvValue,a.RPValue,a.CashDiscPer,"
        Sql += "a.CashDiscAmount,a.NetPayable,a.Amount,a.RndOff,a.BvTransfer,a.Remarks,a.TotalQty,a.RecvAmount,a.ReturnToCustAmt,a.DelvPlace,"
        Sql += "a.CGSTAmount,a.IGSTAmount,a.InvoiceType,a.BillType,a.WalletType,a.IsGSTR,ISNULL(b.Mobl,0) BuyerMobNo,ISNULL(b.StateCode,0) BuyerStateCode,b.FullAddress"
        ' The buyer of a distributor bill is a member of the distributors' group: read from
        ' V#MemberDetail (MstDist), as the distributor bill and its print read it.
        Sql += " FROM TrnBillMain a LEFT JOIN V#MemberDetail b ON a.FormNo=b.FormNo WHERE " & LsWhrClm
        Sql += "; "
        Sql += "SELECT a.ProductId,a.ProductName,BatchNo,a.Barcode,a.Qty,a.MRP,a.DP,a.Rate,a.BV,a.BvValue,a.CV,a.CVValue,a.PV,a.PvValue,a.RP,a.RPValue,a.DiscountPer,a.Discount,a.TaxType,a.Tax,"
        Sql += "a.TaxAmount,a.NetAmount,a.DP1,a.OfferUID,a.IsKit,a.ProdType,a.CommssnOn,a.HSNCode,a.UOM,a.CGST,a.CGSTAmount,a.IGST,a.IGSTAmount,a.IsCommssnAsTDisc"
        Sql += " FROM TrnBillDetails a,TrnBillMain b WHERE a.FSessId=b.FSessId AND a.BillNo=b.BillNo AND " & LsWhrClm1
        Sql += "; "
        Sql += "SELECT a.PayPrefix,a.PayMode,a.ChqDDNo,a.ChqDDDate,a.CardNo,a.BankCode,a.Amount,a.Narration,a.AcNo,a.IFSCode "
        Sql += " FROM TrnPaymodeDetail a,TrnBillMain b WHERE a.FSessId=b.FSessId AND a.BillNo=b.BillNo AND a.ActiveStatus='Y' AND " & LsWhrClm1
        ' The first result is read by the name DTName1 and the others by index 1 and 2, so the
        ' statements must stay in the order header, lines, payments.
        Fill_DS_WithoutTimeout(Sql, "R", DsBillDetail, DTName1)

        ' When the header is missing the method stops before touching the grid; only the address
        ' boxes and the payment section have been cleared.
        If DsBillDetail.Tables(DTName1).Rows.Count = 0 Then
            MsgBox("Bill Not Found Or This is not Repurchase Bill." & vbCrLf & "Please Enter Correct Bill No.", MsgBoxStyle.Critical, "Invalid Bill No.")
            TxtSearchBillNo.SelectAll()
            TxtSearchBillNo.Focus()
            Cursor = Cursors.Default
            Exit Sub
        End If

        With DsBillDetail.Tables(DTName1).Rows(0)
            ' The saved BillType goes to the invoice type combo, BvTransfer to the bill type combo
            ' and WalletType to the product type combo.
            CmbInvoiceType.SelectedValue = .Item("BillType")
            CmbBillType.SelectedValue = .Item("BvTransfer")
            CmbProductType.SelectedValue = .Item("WalletType")
            ChkBxGenGSTR.Checked = (Trim(.Item("IsGSTR")) = "Y")
            TxtBillNo.Text = .Item("UserBillNo")
            ' The visible text is UserBillNo; AccessibleDescription keeps the UserSBillNo.
            TxtBillNo.AccessibleDescription = .Item("UserSBillNo")
            DTPDate.Value = .Item("BillDate")
            TxtPartyName.Text = .Item("PartyName")
            TxtPartyCode.Text = .Item("FCode")
            TxtFormNo.Text = .Item("FormNo")
            ' The bill's session id is kept in the year combo's AccessibleDescription.
            CmbYear.AccessibleDescription = .Item("FSessId")
            TxtRemarks.Text = .Item("Remarks")
            ' The mobile number and state code come through ISNULL, so a missing member record
            ' gives 0; a state code of 0 is later treated by LoadMemTax as a same-state sale.
            TxtMobileNo.Text = .Item("BuyerMobNo")
            TxtPartyStateCode.Text = .Item("BuyerStateCode")
            ' The group id is not read from the bill; it is set to the distributor group.
            TxtPartyGroupId.Text = GrpId_Distributor
            ' Appending "" turns a missing address into an empty string; bill-to and ship-to both
            ' get the same address.
            TxtBillToAdrs.Text = .Item("FullAddress") & ""
            TxtShipToAdrs.Text = .Item("FullAddress") & ""
            TxtTotalBV.Text = .Item("BvValue")
            TxtTotalRP.Text = .Item("RPValue")
            TxtTotalPV.Text = .Item("PvValue")
            TxtTotalQty.Text = .Item("TotalQty")
            TxtAmount.Text = .Item("Amount")
            TxtTradeDisc.Text = .Item("Discount")
            TxtTotalCGSTAmt.Text = .Item("CGSTAmount")
            TxtTotalTaxAmt.Text = .Item("TaxAmount")
            TxtTotalIGSTAmt.Text = .Item("IGSTAmount")
            TxtRndOff.Text = .Item("RndOff")
            ' The total amount and net payable boxes both take NetPayable.
            TxtTotalAmount.Text = .Item("NetPayable")
            TxtCashDiscPer.Text = .Item("CashDiscPer")
            TxtCashDiscAmt.Text = .Item("CashDiscAmount")
            TxtNetPayable.Text = .Item("NetPayable")
            TxtRecvAmt.Text = .Item("RecvAmount")
            LblRetToCust.Text = .Item("ReturnToCustAmt")
            TxtDelvPlace.Text = .Item("DelvPlace")
        End With

        ' Header row 0 stays; items fill from row 1.
        GridData.Rows = 1
        Dim i As Integer
        ' Line i of the result goes to grid row i + 1.
        For i = 0 To DsBillDetail.Tables(1).Rows.Count - 1
            GridData.Rows = GridData.Rows + 1
            With DsBillDetail.Tables(1).Rows(i)
                GridData.Cell(i + 1, ClmNo_ProdId).Text = Trim(.Item("ProductId"))
                GridData.Cell(i + 1, 2).Text = Trim(.Item("ProductName"))
                GridData.Cell(i + 1, 3).Text = Val(.Item("MRP"))
                GridData.Cell(i + 1, 4).Text = Val(.Item("DP"))
                GridData.Cell(i + 1, 5).Text = Val(.Item("Rate"))
                GridData.Cell(i + 1, ClmNo_BatchNo).Text = Trim(.Item("BatchNo"))
                GridData.Cell(i + 1, 7).Text = Trim(.Item("Barcode"))
                GridData.Cell(i + 1, 8).Text = Val(.Item("BV"))
                GridData.Cell(i + 1, 9).Text = Val(.Item("CV"))
                GridData.Cell(i + 1, 10).Text = Val(.Item("PV"))
                GridData.Cell(i + 1, 11).Text = Val(.Item("RP"))
                ' FPoint, its total, VDisc, its total, and the commission columns are not in the
                ' query and are set to 0.
                GridData.Cell(i + 1, 12).Text = 0
                GridData.Cell(i + 1, ClmNo_Qty).Text = Val(.Item("Qty"))
                GridData.Cell(i + 1, 14).Text = Val(.Item("BVValue"))
                GridData.Cell(i + 1, 15).Text = Val(.Item("CVValue"))
                GridData.Cell(i + 1, 16).Text = Val(.Item("PVValue"))
                GridData.Cell(i + 1, 17).Text = Val(.Item("RPValue"))
                GridData.Cell(i + 1, 18).Text = 0
                GridData.Cell(i + 1, 19).Text = 0
                GridData.Cell(i + 1, 20).Text = 0
                GridData.Cell(i + 1, 21).Text = Val(.Item("DiscountPer"))
                GridData.Cell(i + 1, 22).Text = Val(.Item("Discount"))
                GridData.Cell(i + 1, 23).Text = 0
                GridData.Cell(i + 1, 24).Text = 0
                GridData.Cell(i + 1, 25).Text = Val(.Item("NetAmount"))
                ' Net Amount and the hidden Taxable Amt column both take NetAmount.
                GridData.Cell(i + 1, 26).Text = Val(.Item("NetAmount"))
                GridData.Cell(i + 1, 27).Text = Trim(.Item("TaxType"))
                GridData.Cell(i + 1, 28).Text = Val(.Item("Tax"))
                ' The SGST Amt column takes the line's TaxAmount.
                GridData.Cell(i + 1, 29).Text = Val(.Item("TaxAmount"))
                ' Line total is the net amount plus all tax amounts.
                GridData.Cell(i + 1, 30).Text = Val(.Item("NetAmount")) + Val(.Item("TaxAmount")) + Val(.Item("CGSTAmount")) + Val(.Item("IGSTAmount"))
                GridData.Cell(i + 1, 31).Text = Val(.Item("DP1"))
                GridData.Cell(i + 1, ClmNo_OfferUID).Text = Val(.Item("OfferUID"))
                GridData.Cell(i + 1, ClmNo_IsKit).Text = Trim(.Item("IsKit"))
                GridData.Cell(i + 1, ClmNo_ProdTye).Text = Trim(.Item("ProdType"))
                GridData.Cell(i + 1, ClmNo_IsCommssnAsTDisc).Text = Trim(.Item("IsCommssnAsTDisc"))
                GridData.Cell(i + 1, ClmNo_CommssnOn).Text = Trim(.Item("CommssnOn"))
                GridData.Cell(i + 1, ClmNo_HSNCode).Text = Trim(.Item("HSNCode"))
                GridData.Cell(i + 1, ClmNo_UOM).Text = Trim(.Item("UOM"))
                GridData.Cell(i + 1, ClmNo_CGST).Text = Val(.Item("CGST"))
                GridData.Cell(i + 1, ClmNo_CGSTAmt).Text = Val(.Item("CGSTAmount"))
                GridData.Cell(i + 1, ClmNo_IGST).Text = Val(.Item("IGST"))
                GridData.Cell(i + 1, ClmNo_IGSTAmt).Text = Val(.Item("IGSTAmount"))
                GridData.Cell(i + 1, ClmNo_TotalTaxAmt).Text = Val(.Item("TaxAmount")) + Val(.Item("CGSTAmount")) + Val(.Item("IGSTAmount"))
            End With
        Next

        Dim LsPayPrefix As String = ""
        Dim LnAmount As Double = 0
        For j As Integer = 0 To DsBillDetail.Tables(2).Rows.Count - 1
            LsPayPrefix = Trim(DsBillDetail.Tables(2).Rows(j)("PayPrefix"))
            LnAmount = Val(DsBillDetail.Tables(2).Rows(j)("Amount"))
            ' The narration is written before the amount test, so the last payment row's narration
            ' stays even when that row is skipped.
            TxtNarration.Text = Trim(DsBillDetail.Tables(2).Rows(j)("Narration"))
            ' Zero and negative payment rows tick nothing.
            If LnAmount <= 0 Then Continue For
            If LsPayPrefix = "BD" Then
                ChkBxBank.Checked = True
                CmbBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtBankAmt.Text = Val(LnAmount)
                TxtAcNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("AcNo") & "")
                TxtIFSCCode.Text = Trim(DsBillDetail.Tables(2).Rows(j)("IFSCode") & "")
            ElseIf LsPayPrefix = "Q" Then
                ChkBxChq.Checked = True
                TxtChqNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDNo"))
                DTPChq.Value = DsBillDetail.Tables(2).Rows(j)("ChqDDDate")
                CmbChqBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtChqAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "D" Then
                ChkBxDD.Checked = True
                TxtDDNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("ChqDDNo"))
                DTPDD.Value = DsBillDetail.Tables(2).Rows(j)("ChqDDDate")
                CmbDDBank.SelectedValue = Val(DsBillDetail.Tables(2).Rows(j)("BankCode"))
                TxtDDAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "CC" Or LsPayPrefix = "DB" Then
                ChkBxDrCrCard.Checked = True
                ' The card combo is selected by the prefix itself, CC or DB.
                CmbCard.SelectedValue = LsPayPrefix
                TxtDrCrCardNo.Text = Trim(DsBillDetail.Tables(2).Rows(j)("CardNo") & "")
                TxtCrDrAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "V" Then
                ChkBxVoucher.Checked = True
                TxtVoucherAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "W" Then
                ChkBxWallet.Checked = True
                ' This bill's wallet amount is added back to the available balance.
                TxtWAvailBal.Text = Val(TxtWAvailBal.Text) + Val(LnAmount)
                TxtWalletAmt.Text = Val(LnAmount)
                ' Example: an available 300 becomes 500 when this bill's 200 is added back, so the
                ' remaining balance shows 300.
                TxtWRemBal.Text = Val(TxtWAvailBal.Text) - Val(TxtWalletAmt.Text)
            ElseIf LsPayPrefix = "T" Then
                ChkBxCredit.Checked = True
                TxtCreditAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = ChkBxEPP.AccessibleName Then
                ChkBxEPP.Checked = True
                TxtEPPAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = ChkBxCashBack.AccessibleName Then
                ChkBxCashBack.Checked = True
                TxtCBAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = ChkBxCouponDisc.AccessibleName Then
                ChkBxCouponDisc.Checked = True
                TxtCouponAmt.Text = Val(LnAmount)
            ElseIf LsPayPrefix = "C" Then
                ' Cash has no checkbox; only the amount is filled.
                TxtCashAmt.Text = Val(LnAmount)
            End If
        Next

        ' The focus ends in the remarks box, ready for the edit.
        TxtRemarks.Focus()
        Cursor = Cursors.Default
    End Sub

End Class
