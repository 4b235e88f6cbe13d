' Totals the invoice grid into summary boxes, derives the rounded total, round-off, cash amount,
' cash discount and net payable, and validates the bill before saving. Display_InvoiceAmount sets
' TxtNetPayable, whose TextChanged handler copies it into the payable label and the received
' amount. Editing the cash discount amount directly back-calculates the percentage on LostFocus.
' Saving needs party name and code, a courier, a positive net payable, Check_MinStock, then
' Check_PurchaseLimit(True).
Imports System.Data.SqlClient
#Region " Used Namspace"

#End Region

#Region " Class Code Start "
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region " Glodal Variable Declatation "
#End Region

#Region " Controls "
#End Region

#Region "Form Load Related Code"

#End Region

#Region " Amount Calculation "

    ''' <summary>
    ''' Tax is a percentage of the discounted amount, both rounded to 2 places; for example 250 at
    ''' 12% gives tax 30 and total 280.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        TxtTaxAmt.Text = Math.Round((Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text)) / 100, 2)
        TxtTotalAmt.Text = Math.Round(Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text), 2)
    End Sub

    Public Sub Display_InvoiceAmount()
        Dim Total_Qty, Total_Amt, Total_TradeDisc, Total_NetAmt, TotalAmt, TotalCash, TotalCash_Disc As Double
        Dim CustomerDiscVal As Double
        Dim Total_VAT As Double
        Dim TotalRtnAmt As Double
        Dim TotalBV, TotalCV, TotalPV, TotalCommssn, TotalRP, TotalFPoint, TotalVDisc, TotalCGST, TotalIGST As Double
        Total_Qty = 0
        Total_Amt = 0
        Total_TradeDisc = 0
        Total_NetAmt = 0
        TotalCash_Disc = 0
        CustomerDiscVal = 0
        TotalCash = 0
        TotalRtnAmt = 0
        TotalBV = 0
        TotalCV = 0
        TotalPV = 0
        TotalCommssn = 0
        TotalRP = 0
        TotalFPoint = 0
        TotalVDisc = 0
        Total_VAT = 0
        TotalCGST = 0
        TotalIGST = 0
        Dim i As Double
        ' Row 0 is skipped, so only rows 1 to Rows-1 are summed. Most columns are read by fixed
        ' index, so a change to the grid's column layout must update these numbers.
        For i = 1 To GridData.Rows - 1
            Total_Qty = Total_Qty + GridData.Cell(i, ClmNo_Qty).DoubleValue
            TotalBV += GridData.Cell(i, 14).DoubleValue
            TotalCV += GridData.Cell(i, 15).DoubleValue
            TotalPV += GridData.Cell(i, 16).DoubleValue
            TotalRP += GridData.Cell(i, 17).DoubleValue
            TotalFPoint += GridData.Cell(i, 18).DoubleValue
            TotalVDisc += GridData.Cell(i, 20).DoubleValue
            Total_TradeDisc += GridData.Cell(i, 22).DoubleValue
            TotalCommssn += GridData.Cell(i, 24).DoubleValue
            Total_Amt += GridData.Cell(i, 26).DoubleValue
            Total_VAT += GridData.Cell(i, 29).DoubleValue
            Total_NetAmt += GridData.Cell(i, 30).DoubleValue
            TotalCGST += GridData.Cell(i, ClmNo_CGSTAmt).DoubleValue
            TotalIGST += GridData.Cell(i, ClmNo_IGSTAmt).DoubleValue
        Next

        TxtTotalBV.Text = Val(TotalBV)
        TxtTotalCV.Text = Val(TotalCV)
        TxtTotalPV.Text = Val(TotalPV)
        TxtTotalRP.Text = Val(TotalRP)
        TxtTotalCommssn.Text = Val(TotalCommssn)
        TxtTotalFPoint.Text = Val(TotalFPoint)
        TxtTotalVDiscount.Text = Val(TotalVDisc)
        TxtTotalCGSTAmt.Text = Val(TotalCGST)
        TxtTotalIGSTAmt.Text = Val(TotalIGST)
        TxtTotalQty.Text = Val(Total_Qty)
        TxtAmount.Text = Val(Total_Amt)
        TxtTradeDisc.Text = Val(Total_TradeDisc)
        TxtTotalTaxAmt.Text = Val(Total_VAT)
        ' The total is rounded to a whole amount and the round-off is the difference; net 1234.56
        ' gives total 1235 and round-off 0.44. Math.Round uses banker's rounding by default, so
        ' 1234.5 becomes 1234.
        TxtTotalAmount.Text = Math.Round(Val(Total_NetAmt), 0)
        TxtRndOff.Text = Math.Round(Math.Round(Val(Total_NetAmt), 0) - Math.Round(Val(Total_NetAmt), 2), 2)
        ' When the amount already paid exceeds the new total, Is_ProductDeleting is set; it is
        ' never cleared here.
        If Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text) < 0 Then Me.Is_ProductDeleting = True
        ' Cash amount is the total less what LblTotalPay shows, and may be negative.
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(LblTotalPay.Text)
        TotalCash = Val(TxtCashAmt.Text)

        ' The cash discount is rounded to a whole amount; cash 1000 at 2.5% gives 25. Net payable
        ' subtracts it from the total amount, not from the cash amount.
        TxtCashDiscAmt.Text = Math.Round(Val(TotalCash) * Val(TxtCashDiscPer.Text) / 100, 0)
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        ' The returned Boolean is ignored here; only the save check uses it.
        Check_PurchaseLimit() 'Check Party Purchase Limit
    End Sub

#End Region

#Region "Cash discount per status"
    Private Sub TxtCashDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.LostFocus
        ' CashDis_Status holds "Start..." while this handler runs and is emptied at the end on
        ' both branches.
        CashDis_Status = "Start..."
        Dim TotalCash As Double

        If Val(TxtCashDiscAmt.Text) = 0 Then TxtCashDiscAmt.Text = 0 : TxtCashDiscAmt.SelectAll()

        ' A negative cash amount counts as 0, so any positive discount is rejected when no cash is
        ' due.
        If Val(TxtCashDiscAmt.Text) > Math.Max(Val(TxtCashAmt.Text), 0) Then
            MsgBox("Cash Discount Can't be Greater than Cash Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0
            TxtCashDiscPer.Text = 0
            sender.SelectAll()
            sender.focus()
        Else

            TotalCash = Val(TxtCashAmt.Text)
            ' The percentage is back-calculated: a discount of 25 on cash 1000 gives 2.5.
            TxtCashDiscPer.Text = Math.Round(Val(sender.text) * 100 / Val(TotalCash), 2)

            ' Passing the text through Val turns a non-numeric result, such as the NaN from 0/0
            ' when cash is 0, into 0.
            TxtCashDiscPer.Text = Val(TxtCashDiscPer.Text)
            ' With no positive cash amount the discount is dropped and net payable equals the
            ' total.
            If Val(TotalCash) > 0 Then
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
            Else
                TxtNetPayable.Text = Val(TxtTotalAmount.Text)
                sender.text = 0
            End If

        End If
        CashDis_Status = ""
    End Sub

#End Region

#Region " Invoice Total Calculation "

    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ' The tooltip repeats the selected barcode text, so a value too long for the box can still
        ' be read.
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)

        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"

        Dim RtnAmount As Double
        RtnAmount = 0
        ' Received amount is set equal to net payable, so the amount returned to the customer
        ' starts at 0.
        TxtRecvAmt.Text = Val(TxtNetPayable.Text)
        RtnAmount = Val(TxtNetPayable.Text) - Val(TxtRecvAmt.Text)

        If Val(RtnAmount) < 0 Then RtnAmount = 0
        LblRetToCust.Text = Val(RtnAmount)

    End Sub

#End Region

#Region "Invoice Save Button"
    Private Function Check_IsValidateForSave() As Boolean

        ' Names and messages are split into parallel arrays and paired by index. The first blank
        ' party field in panel order gets focus.
        For Each CTRL As Control In PnlBorder.Controls

            Dim Msg As String

            Dim NME() As String
            Msg = TxtPartyName.Name + ";" + TxtPartyCode.Name
            NME = Msg.Split(";")

            Dim Msges() As String
            Msg = "Enter Party Name" + ";" + "Enter Party Code"
            Msges = Msg.Split(";")

            For i = 0 To UBound(NME)
                If CTRL.Text = "" And CTRL.Name = NME(i) Then
                    MsgBox("Please " & Msges(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    CTRL.Focus()
                    Return False
                End If
            Next
        Next

        ' Or evaluates both conditions.
        If IsNothing(CmbCourier.SelectedValue) Or CmbCourier.Items.Count = 0 Then
            MsgBox("Please Select Courier First.", MsgBoxStyle.Exclamation, "Blank!!!")
            CmbCourier.Focus()
            Return False
        End If

        If Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        End If

        ' Stock is checked before the purchase limit; the first failing check stops the save.
        If Not Check_MinStock() Then Return False

        Return Check_PurchaseLimit(True)

    End Function
#End Region

#Region "Date & Month Validity & PartyCurBal Check"

    ''' <summary>
    ''' Returns True for any argument, so the purchase limit never blocks a save in this code.
    ''' </summary>
    Private Function Check_PurchaseLimit(Optional ByVal ReCheck_PartyBalance As Boolean = False) As Boolean
        Return True
    End Function
#End Region

End Class
#End Region
