' Totals the line grid of an editable party bill into the form's summary boxes and works out
' round-off, cash amount, cash discount and net payable from those totals. Display_InvoiceAmount
' does the summing and pushes the result to TxtNetPayable, whose TextChanged handler fills the
' received amount and return-to-customer labels. Editing the cash discount amount recomputes the
' percentage and net payable, and Check_IsValidateForSave runs the pre-save checks in a fixed
' order, stopping at the first failure.
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Varibales"

#End Region

    ''' <summary>
    ''' Tax is a percentage of the discounted amount, e.g. 500 at 18% gives 90 tax and a 590 total,
    ''' each rounded to two decimals.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        TxtTaxAmt.Text = Math.Round(Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text) / 100, 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text), 2)
    End Sub

    Public Sub Display_InvoiceAmount()
        Dim TotalQty As Double = 0
        Dim Amount As Double = 0
        Dim TradeDisc As Double = 0
        Dim DiscLessAmt As Double = 0
        Dim _TaxAmt As Double = 0
        Dim TotalAmt As Double = 0
        Dim NetPayable As Double = 0
        Dim LessDiscAmt As Double = 0

        Dim CashAmt As Double = 0
        Dim BV_Total As Double = 0
        Dim CV_Total As Double = 0
        Dim PV_Total As Double = 0
        Dim RP_Total As Double = 0
        Dim FP_Total As Double = 0
        Dim Comm_Total As Double = 0
        Dim VDisc_Total As Double = 0
        Dim TotalTaxAmt As Double = 0
        Dim CGSTAmt_Total As Double = 0
        Dim IGSTAmt_Total As Double = 0

        ' Rows are summed from index 1 up to Rows - 1, so row 0 never adds to any total.
        For i As Double = 1 To GridData.Rows - 1
            TotalQty = TotalQty + GridData.Cell(i, ClmNo_Qty).DoubleValue
            BV_Total = BV_Total + GridData.Cell(i, 14).DoubleValue
            CV_Total = CV_Total + GridData.Cell(i, 15).DoubleValue
            PV_Total = PV_Total + GridData.Cell(i, 16).DoubleValue
            RP_Total = RP_Total + GridData.Cell(i, 17).DoubleValue
            FP_Total = FP_Total + GridData.Cell(i, 18).DoubleValue
            VDisc_Total = VDisc_Total + GridData.Cell(i, 20).DoubleValue
            TradeDisc = TradeDisc + GridData.Cell(i, 22).DoubleValue
            Comm_Total = Comm_Total + GridData.Cell(i, 24).DoubleValue
            Amount = Amount + GridData.Cell(i, 26).DoubleValue
            TotalTaxAmt = TotalTaxAmt + GridData.Cell(i, 29).DoubleValue
            TotalAmt = TotalAmt + GridData.Cell(i, 30).DoubleValue
            CGSTAmt_Total = CGSTAmt_Total + GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue
            IGSTAmt_Total = IGSTAmt_Total + GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue
        Next

        TxtTotalBV.Text = Val(BV_Total)
        TxtTotalCV.Text = Val(CV_Total)
        TxtTotalPV.Text = Val(PV_Total)
        TxtTotalRP.Text = Val(RP_Total)
        TxtTotalCommssn.Text = Val(Comm_Total)
        TxtTotalFPoint.Text = Val(FP_Total)
        TxtTotalVDiscount.Text = Val(VDisc_Total)

        TxtTotalCGSTAmt.Text = Val(CGSTAmt_Total)
        TxtTotalIGSTAmt.Text = Val(IGSTAmt_Total)

        TxtTotalQty.Text = Val(TotalQty)
        TxtAmount.Text = Val(Amount)
        TxtTradeDisc.Text = Val(TradeDisc)


        TxtTotalTaxAmt.Text = Val(TotalTaxAmt)
        ' Math.Round uses banker's rounding by default, so 1234.5 becomes 1234 while 1234.56
        ' becomes 1235.
        TxtTotalAmount.Text = Math.Round(Val(TotalAmt), 0)
        ' Round-off is the rounded total minus the two-decimal total, e.g. 1235 - 1234.56 = 0.44;
        ' it is negative when the total rounds down.
        TxtRndOff.Text = Math.Round(Math.Round(Val(TotalAmt), 0) - Math.Round(Val(TotalAmt), 2), 2)

        ' The flag is only set here, never cleared, when the new total falls below what has
        ' already been paid.
        If Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text) < 0 Then
            Is_ProductDeleting = True
        End If
        ' Cash amount is the total less the amount already paid and can go negative.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text)
        CashAmt = Val(TxtCashAmt.Text)

        ' The cash discount applies to the cash amount but is subtracted from the full total, e.g.
        ' total 1235, paid 235, 2% gives cash 1000, discount 20 and net payable 1215.
        TxtCashDiscAmt.Text = Math.Round(Val(CashAmt) * Val(TxtCashDiscPer.Text) / 100, 0)
        ' Writing this box raises TxtNetPayable_TextChanged, which refreshes the received and
        ' return amounts.
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)

        Check_PurchaseLimit()
    End Sub
    Private Sub TxtCashDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.LostFocus
        ' The status stays "Start..." while this handler runs and is cleared at its end.
        CashDis_Status = "Start..."
        Dim AMOUNT As Double
        If Val(TxtCashDiscAmt.Text) = 0 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If
        ' A discount above the cash amount is refused, and both the amount and the percentage are
        ' reset to 0. A negative cash amount is compared as 0, so a zero discount is not refused.
        If Val(TxtCashDiscAmt.Text) > Math.Max(Val(TxtCashAmt.Text), 0) Then
            MsgBox("Cash Discount Can't be Greater than Cash Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            ' sender is typed as Object, so these calls are resolved late at run time.
            sender.text = 0
            TxtCashDiscPer.Text = 0
            sender.SelectAll()
            sender.focus()
        Else
            AMOUNT = Val(TxtCashAmt.Text)
            ' The percentage is derived back from the amount, e.g. 20 on a cash amount of 1000
            ' gives 2.
            TxtCashDiscPer.Text = Math.Round(Val(sender.text) * 100 / Val(AMOUNT), 2)
            TxtCashDiscPer.Text = Val(TxtCashDiscPer.Text)

            ' With no positive cash amount, net payable is left as the full total and the discount
            ' box is reset to 0.
            If Val(AMOUNT) > 0 Then
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
            Else
                TxtNetPayable.Text = Val(TxtTotalAmount.Text)
                sender.text = 0
            End If
        End If

        CashDis_Status = ""
    End Sub
    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged, CmbBarcode.GotFocus
        '--Show Barcode in tooltip if cursor is on Combo Box of Barcode
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub
    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        ' A zero value would display as "0", so it is replaced with "0.00".
        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"
        Dim TotBalRet As Double = 0
        ' Received amount is set equal to net payable, so the balance worked out next is 0 here
        ' and the return label shows 0.
        TxtRecvAmt.Text = Val(TxtNetPayable.Text)
        TotBalRet = Val(TxtNetPayable.Text) - Val(TxtRecvAmt.Text)
        If Val(TotBalRet) < 0 Then TotBalRet = 0
        LblRetToCust.Text = Val(TotBalRet)
    End Sub
    Private Function Check_IsValidateForSave() As Boolean
        With Me
            Dim Cntrl_NamesWithSameMsg As String
            Dim Msg As String
            Dim Cntrl_Names() As String
            Dim ErrorMsg() As String

            Cntrl_NamesWithSameMsg = TxtPartyName.Name & ";" & TxtPartyCode.Name
            Msg = "Enter Party Name;Enter Party Name"

            ' The two split arrays are matched by index: each control name at position i takes the
            ' message at the same position.
            Cntrl_Names = Cntrl_NamesWithSameMsg.Split(";")
            ErrorMsg = Msg.Split(";")

            '---Check Blank Entries
            For Each myControl As Control In PnlBorder.Controls
                For i = 0 To UBound(Cntrl_Names)
                    ' Only controls placed directly in PnlBorder are checked, and the match is on
                    ' an exactly empty text, so spaces pass this check.
                    If (myControl.Text = "" And myControl.Name = Cntrl_Names(i)) Then
                        MsgBox("Please " & ErrorMsg(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                        myControl.Focus()
                        Return False
                    End If
                Next
            Next
            '---Check Courier
            If IsNothing(CmbCourier.SelectedValue) Or CmbCourier.Items.Count = 0 Then
                MsgBox("Please Select Courier First.", MsgBoxStyle.Exclamation, "Blank!!!")
                CmbCourier.Focus()
                Return False
            End If

            '---Bill Amount Should Not Be Zero
            If Val(TxtNetPayable.Text) <= 0 Then
                MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
                Return False
            End If

            '---Bill No Should Not Be Blank
            If Trim(TxtBillNo.Text) = "" Then
                MsgBox("Please Enter Bill No.", MsgBoxStyle.Critical, "Blank!!")
                TxtBillNo.Focus()
                Return False
            End If

            ' Runs only after every earlier check passes, and its result becomes the final answer.
            Return Check_PurchaseLimit(True)

        End With
    End Function

    Private Function Check_PurchaseLimit(Optional ByVal ReCheck_PartyBalance As Boolean = False) As Boolean
        Return True
    End Function

End Class
