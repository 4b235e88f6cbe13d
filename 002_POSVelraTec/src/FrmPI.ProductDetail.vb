' Looks up a product's batch, barcode, rates and supplier-state tax for purchase entry, then keeps
' the invoice totals, cash discount and net payable in step on the form. Get_ProductDetail reads
' the in-memory master tables in Mstr_DS and fills the product fields, while
' Calculate_ProdWiseTaxAmt and Display_InvoiceAmount turn line and grid values into totals. Totals
' flow into TxtTotalAmount, which the cash-discount handler then reduces into TxtNetPayable; the
' save check finally rejects a net payable of zero or less.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Math

Partial Public Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Failen Methods..."

    ''' <summary>
    ''' Resets IsKit_ and ProdType_ first so a failed lookup never leaves the previous product's
    ''' kind behind. Each failure sets Status, and the StatusCheck block reports it, clears the
    ''' product fields and returns focus to the search box.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, Optional ByVal Fill_Batch As Boolean = True)

        Dim MyRow() As DataRow
        Dim Search As String = "", SearchBarcode As String = "", Check As String = ""
        Dim Barcode As String = "", Index As Short
        Dim Status As String = ""   'Status...
        Dim Price As Double = 0, ORate As Double = 0, TaxPer As Double = 0
        Dim TaxStateCode As Integer

        Dim Condition As String = "", KitProdId As String = ""

        IsKit_ = "N"
        ProdType_ = "P"

        Try

            'Purpose : Barcode or ProdId Change...
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                Status = "Please Enter Barcode."
            Else
                If Search_ByBarcode = True Then
                    SearchBarcode = "Barcode='" & Trim(TxtBarcode.Text) & "'"

                    MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(SearchBarcode)
                    If UBound(MyRow) = -1 Then
                        Status = "Barcode Not Found!!!"
                        ' Jumps straight to StatusCheck so no product or batch lookup runs for an
                        ' unknown barcode.
                        GoTo StatusCheck
                    End If
                    ' Price is still 0 here, so MyRow(Price) reads the first matching row; the
                    ' same holds at every later MyRow(Price).
                    KitProdId = MyRow(Price)("ProdId")
                    TxtProdCode.Text = KitProdId
                End If
                If Fill_Batch = True Then
                    ' Refilling the batch combo before Condition is built means the batch filter
                    ' uses the batch selected after the refill.
                    Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E", False, Nothing)
                End If
                Condition = "ProdId ='" & Trim(TxtProdCode.Text) & "' AND BatchNo='" & Trim(CmbBatchNo.Text) & "'"

                Search = "ProdId ='" & Trim(TxtProdCode.Text) & "'"
                Check = "ProdCode ='" & Trim(TxtProdCode.Text) & "'"
                MyRow = Mstr_DS.Tables("M_ProductMaster").Select(Search)

                If UBound(MyRow) = -1 Then
                    Status = "Product Detail Not Found!!!"
                Else
                    TxtProdCode.Text = MyRow(Price)("ProdId")
                    TxtProdName.Text = MyRow(Price)("ProductName")
                    IsKit_ = MyRow(Price)("IsCardIssue")
                    ProdType_ = Trim(UCase(MyRow(Price)("ProductType")))
                    ' An IsCardIssue value of "Y" overrides the product type with "K" regardless
                    ' of ProductType.
                    If Trim(UCase(IsKit_)) = "Y" Then
                        ProdType_ = "K"
                    End If
                    MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(Condition)
                    If UBound(MyRow) = -1 Then
                        Status = "Batch No./Barcode Not Found!!!"
                    Else
                        ' Index defaults to the first barcode row of the product and batch; in
                        ' barcode mode the loop moves it to the row whose barcode matches, case-
                        ' and space-insensitively, and the last such match wins.
                        Index = 0
                        If UCase(TxtSType.Text) = "B" Then
                            For ORate = 0 To UBound(MyRow)
                                Barcode = MyRow(ORate)("Barcode")
                                If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(Barcode)) Then
                                    Index = ORate
                                End If
                            Next
                        End If
                        TxtBarcode.Text = MyRow(Index)("Barcode")
                        TxtPurRate.Text = MyRow(Index)("PRate")
                        TxtMRP.Text = MyRow(Index)("MRP")
                        TxtDP.Text = MyRow(Index)("DP")

                        If Trim(TxtSuppCode.Text) <> "" Then
                            'Purpose : Calculate Tax % ...
                            Dim LedgerRow() As DataRow = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & TxtSuppCode.Text & "'")
                            If LedgerRow.Length > 0 Then
                                ' TaxStateCode stays 0 when the supplier has no ledger row, so the
                                ' tax search then looks for StateCode '0'.
                                TaxStateCode = Val(LedgerRow(0).Item("StateCode"))
                            End If

                            Check += " AND StateCode='" & TaxStateCode & "'"
                            MyRow = Mstr_DS.Tables("M_TaxMaster").Select(Check)
                            If UBound(MyRow) = -1 Then
                                Status = "Tax Not Registered!!!"
                            Else
                                ' The tax percentage is read from the column named by the selected
                                ' tax type, so each tax type must exist as a column in
                                ' M_TaxMaster.
                                TaxPer = MyRow(Price).Item(CmbTaxType.SelectedValue)
                                TxtTaxPer.Text = Val(TaxPer)
                            End If
                        End If

                    End If

                End If

            End If

StatusCheck:

            If Trim(Status) <> "" Then
                MsgBox(Status, MsgBoxStyle.OkOnly, "Blank!!!")
                Clear_ProdDtl()
                If UCase(TxtSType.Text) = "B" Then
                    TxtBarcode.SelectAll() : TxtBarcode.Focus()
                Else
                    TxtProdName.SelectAll() : TxtProdName.Focus()
                End If
            Else
                ' On success the cursor moves to the purchase rate, the next field to be entered.
                TxtPurRate.Focus() : TxtPurRate.SelectAll()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Calculate_ProdWiseTaxAmt()
        'Discount Less on Product...
        TxtTaxAmt.Text = Round((((Val(TxtDiscLessAmt.Text) * Val(TxtTaxPer.Text)) / 100)), 2)
        TxtTotalAmt.Text = Round((Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text)), 2)
    End Sub

    Private Sub Display_InvoiceAmount()

        Dim F As Double = 0, A As Double = 0
        Dim C As Double = 0, TtlTaxAmt As Double = 0
        Dim CdPer As Double = 0, CdAmt As Double = 0
        Dim TotalAmt As Double = 0, TotalQty As Double = 0

        ' Starts at row 1, summing quantity (col 7), trade discount (9), amount (10), tax (13) and
        ' line total (14) over the following rows.
        For i = 1 To GridData.Rows - 1
            F += GridData.Cell(i, 7).DoubleValue
            C += GridData.Cell(i, 9).DoubleValue
            A += GridData.Cell(i, 10).DoubleValue
            TtlTaxAmt += GridData.Cell(i, 13).DoubleValue
            TotalAmt += GridData.Cell(i, 14).DoubleValue
        Next


        'Display Regarding Total Amount...
        TxtTotalQty.Text = Val(F)
        TxtAmount.Text = Val(A)
        TxtTradeDisc.Text = Val(C)
        TxtTotalTaxAmt.Text = Val(TtlTaxAmt)
        ' Math.Round rounds halves to even by default, so 1234.5 becomes 1234 while 1234.56
        ' becomes 1235.
        TxtTotalAmount.Text = Round(Val(TotalAmt), 0)   'Apply Round Value...
        ' Round-off is the rounded total minus the two-decimal total, e.g. 1235 − 1234.56 = 0.44.
        TxtRndOff.Text = Round(Round(Val(TotalAmt), 0) - Round(Val(TotalAmt), 2), 2)
        TxtNetPayable.Text = Val(TxtTotalAmount.Text)

    End Sub

    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.TextChanged

        ' CashDis_Status is non-empty only while this handler runs, marking that the change comes
        ' from here.
        CashDis_Status = "Start..."   'Purpose :Check Status Otherwise Leave Event

        ' An entry that evaluates to zero without a decimal point is normalised to 0, while
        ' partial input such as "0." is left for typing to continue.
        If Val(TxtCashDiscAmt.Text) = 0 And TxtCashDiscAmt.Text.IndexOf(".") = -1 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If

        ' A discount above the rounded total is refused and reset to 0.
        If Val(TxtCashDiscAmt.Text) > Val(TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
            TxtCashDiscAmt.Focus()
        Else
            If Val(TxtTotalAmount.Text) <> 0 Then
                ' Percentage is the discount over the total, e.g. 50 on 1000 gives 5; a zero total
                ' yields 0 instead of dividing by zero.
                TxtCashDiscPer.Text = Round((Val(sender.text) * 100) / Val(TxtTotalAmount.Text), 2)
            Else
                TxtCashDiscPer.Text = 0
            End If
            ' Net payable adds freight and subtracts both the cash discount and other charges from
            ' the rounded total.
            TxtNetPayable.Text = Val(TxtTotalAmount.Text) + Val(TxtFreightAmt.Text) - (Val(TxtCashDiscAmt.Text) + Val(TxtOtherCharges.Text))
        End If

        CashDis_Status = ""   'Purpose :Check Status Otherwise Leave Event

    End Sub

#End Region

#Region "Control Events..."

    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged, CmbBarcode.GotFocus
        ' Shows the full barcode text as a tooltip whenever the selection changes or the combo
        ' gains focus.
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        ' Shows "0.00" instead of a bare 0 when the net payable is zero or non-numeric.
        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"
    End Sub

    'Purpose : Check Validation Before Save...
    Private Function Check_IsValidateForSave() As Boolean

        ' Control names and messages are paired by position after splitting on ";", so both
        ' strings must keep the same order and count.
        Dim str As String = TxtSupplierName.Name & ";" & TxtSuppCode.Name
        Dim AryTextBox() As String
        Dim msg As String = "Enter Supplier Name;Enter Supplier Name"
        Dim AryTxtMsg() As String
        ' Party name and code are required only when the party fields are visible.
        If TxtPartyName.Visible = True Then
            str += ";" & TxtPartyName.Name & ";" & TxtPartyCode.Name
            msg += ";Enter Party Name;Enter Party Name"
        End If

        AryTextBox = str.Split(";"c)
        AryTxtMsg = msg.Split(";"c)

        Dim ctrl As Control

        ' Only controls placed directly in PnlBorder are checked; the first blank required one, in
        ' the panel's control order, gets focus and stops the save.
        For Each ctrl In PnlBorder.Controls
            For i = 0 To UBound(AryTextBox)
                If ctrl.Text = "" And ctrl.Name = AryTextBox(i) Then
                    MsgBox("Please " & AryTxtMsg(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    ctrl.Focus()
                    Return False
                End If
            Next
        Next

        If Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        End If

        Return True

    End Function

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click

    End Sub

#End Region
End Class
