Imports Microsoft.Office.Interop
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports NewTextBox.NewTextBox
Imports System.Windows.Forms.TextBox
Partial Public Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Save Record"
    ''' <summary>
    ''' Builds one multi-row INSERT into M_InwardData from each grid line after row 0 and sends it
    ''' as a single statement, so the supplier, party, dates and invoice totals are repeated on
    ''' every row. On success the form and grid are reset; if anything throws, two messages are
    ''' shown and the grid is kept for another attempt.
    ''' </summary>
    Private Sub Save_Record()
        Dim tblnm As String
        Dim Fldval As String = ""
        Dim PartyCode As String = ""
        Dim partyname As String = ""
        Dim TaxType As String = ""

        ModuleFun.Sql = ""
        tblnm = "M_InwardData"

        ' While the party fields are hidden, the invoice is recorded for the current seller
        ' (ModuleFun.SoldBy) instead of a typed party.
        If TxtPartyName.Visible = False Then
            PartyCode = Trim(ModuleFun.SoldBy)
            partyname = Trim(ModuleFun.SoldBy_Name)
        Else
            PartyCode = Trim(TxtPartyCode.Text)
            partyname = Trim(TxtPartyName.Text)
        End If

        Try

            Dim PurRate, AvlblQty, CashDisc, Tax, ItemFreeQty, ItemAmt, ItemRate, ItemBarcode, ItemMRP, ItemDP, ItemPRate, ItemBchNo, ItemId, ItemDisc, ItemTradeDisc, ItemName, ItemCostPrice, TaxAmt, netamt, Bqty, TotalDisc As String

            ' Total discount is trade discount plus cash discount from the invoice totals, e.g. 30
            ' trade and 50 cash gives 80.
            TotalDisc = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            ' Only the first character of the tax type text is stored; an empty combo text throws
            ' here and ends in the Catch as a failed save.
            TaxType = CmbTaxType.Text.Substring(0, 1)
            ' Row 0 is skipped, as in Display_InvoiceAmount; columns 1 to 17 are read by position,
            ' so the grid layout, this loop and Display_InvoiceAmount must change together.
            For i = 1 To GridData.Rows - 1

                ' These four are reset for each row and are written as 0 in the values below.
                ItemCostPrice = 0
                TaxAmt = 0
                ItemDisc = 0
                ItemPRate = 0

                ItemName = Trim(GridData.Cell(i, 1).Text)
                ItemBchNo = Trim(GridData.Cell(i, 2).Text)
                ItemMRP = Trim(GridData.Cell(i, 3).DoubleValue)
                PurRate = Trim(GridData.Cell(i, 4).DoubleValue)
                ItemDP = Trim(GridData.Cell(i, 5).DoubleValue)
                ItemBarcode = Trim(GridData.Cell(i, 6).Text)
                Bqty = Trim(GridData.Cell(i, 7).DoubleValue)
                AvlblQty = Trim(GridData.Cell(i, 8).DoubleValue)
                ItemFreeQty = Trim(GridData.Cell(i, 9).DoubleValue)
                ItemTradeDisc = Trim(GridData.Cell(i, 10).DoubleValue)
                CashDisc = Trim(GridData.Cell(i, 11).DoubleValue)
                ItemRate = Trim(GridData.Cell(i, 12).DoubleValue)
                Tax = Trim(GridData.Cell(i, 13).DoubleValue)
                ItemAmt = Trim(GridData.Cell(i, 14).DoubleValue)
                ItemId = Trim(GridData.Cell(i, 15).Text)
                ' IsKit_ and ProdType_ are form-level fields; the loop overwrites them, so after
                ' saving they hold the last row's values.
                IsKit_ = Trim(UCase(GridData.Cell(i, 16).Text))
                ProdType_ = Trim(UCase(GridData.Cell(i, 17).Text))
                netamt = Val(ItemFreeQty) + Val(TaxAmt)

                ' Each grid row becomes one SELECT of literal values, joined with UNION ALL so the
                ' INSERT receives all rows at once; with no grid rows Fldval stays empty and the
                ' INSERT has no value source.
                If Fldval <> "" Then
                    Fldval = Fldval & " UNION ALL "
                End If
                ' GrNo is worked out on the server as one more than the highest GrNo for this
                ' session and seller, or 1 when there is none; InwardNo joins the PI prefix,
                ' seller and year prefix with that number, e.g. P, S1, F and a max of 41 give
                ' P/S1/F42. Text values double their single quotes, numbers go through Val so
                ' non-numeric text becomes 0, and every value is positional.
                Fldval = Fldval & "SELECT " & Val(ModuleFun.FSessId) & ",'" & Trim(ModuleFun.SoldBy) & "','" & Trim(ModuleFun.SoldBy_Name) & "',(Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End From " & tblnm & " Where FSessId='" & Val(ModuleFun.FSessId) & "' And InwardBy='" & Trim(ModuleFun.SoldBy) & "'),(Select '" & Trim(ModuleFun.Prfx_PI) & "/' + '" & Trim(ModuleFun.SoldBy) & "/" & Trim(ModuleFun.Disp_FYPrefix) & "'+ Cast((Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End From " & tblnm & " Where FSessId='" & Val(ModuleFun.FSessId) & "' And InwardBy='" & Trim(ModuleFun.SoldBy) & "') as Varchar)),'" & Trim(TxtSuppCode.Text).Replace("'", "''") & "','" & Trim(TxtSupplierName.Text).Replace("'", "''") & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "','" & Trim(TxtRefNo.Text).Replace("'", "''") & "','" & Trim(ItemName).Replace("'", "''") & "','" & Trim(ItemBchNo).Replace("'", "''") & "','" & Trim(ItemId).Replace("'", "''") & "','" & Trim(ItemBarcode).Replace("'", "''") & "','" & Val(Bqty) & "','" & Val(ItemCostPrice) & "','" & Val(ItemMRP) & "','" & Val(PurRate) & "','" & Val(ItemDP) & "','" & Val(AvlblQty) & "','" & Val(ItemFreeQty) & "','" & Val(TaxAmt) & "','" & Val(ItemTradeDisc) & "','" & Val(ItemRate) & "','" & Val(Tax) & "','" & Val(ItemDisc) & "','" & Val(ItemPRate) & "','" & Val(netamt) & "','" & Val(ItemAmt) & "','Y','" & Val(TxtAmount.Text) & "','" & Val(TxtTradeDisc.Text) & "','" & Val(0) & "','" & Val(TxtCashDiscAmt.Text) & "','" & Val(TxtTotalQty.Text) & "','" & Val(0) & "','" & Val(TotalDisc) & "','" & Val(TxtTotalTaxAmt.Text) & "','" & Val(0) & "','" & Val(TxtRndOff.Text) & "','" & Val(TxtNetPayable.Text) & "','" & Trim(TxtRemarks.Text).Replace("'", "''") & "','Y','" & Trim(PartyCode).Replace("'", "''") & "','" & Trim(partyname).Replace("'", "''") & "','P','" & Val(ModuleFun.UserId) & "','" & Trim(LoginUserNm) & "','" & Trim("v25.01.001") & "','" & Val(TxtCashDiscPer.Text) & "','" & TaxType & "','" & Trim(UCase(IsKit_)) & "','" & Trim(UCase(ProdType_)) & "','" & Val(TxtFreightAmt.Text) & "','" & Val(TxtOtherCharges.Text) & "'"
            Next

            ' Column order here must match the value order built for each row above; a new column
            ' needs a value at the same position.
            Sql = "INSERT INTO " & tblnm & "(FSessId, InwardBy, InwardByName, GrNo, InwardNo, SupplierCode, SupplierName, OrderDate, DeliveryDate, RecvDate, RefNo, ProdCode, ProdName, BatchNo, Barcode, Qty, FreeQty, PRate, MRP, DP, TradeDiscount, TradeAmount, LotDiscount, Amount, Tax, TaxAmt, AValue, AValueAmt, DiscountAmt, TotalAmt, PStatus, TotalAmount, TotalTradeDiscount, TotalLotDiscount, TotalCashDiscount, TotalQty, TotalFreeQty, TotalDiscount, TotalTaxAmt, TotalEAmt, RndOff, NetPayable, Remarks, ActiveStatus, InwardFor, InwardForName, Status, UserId, UserName, Version, CashDiscPer,TaxType,IsKit,ProdType,FreightAmt,OtherCharges)"
            Sql = Sql & Fldval
            Sql = Add_SqlTransaction(Sql)
            MyWs.FireQuery(Sql, DsnName, UserName, Passw)

            MsgBox("Purchase Invoice Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
            ' Passing True also empties the grid and reruns the totals, ready for a new invoice.
            Reset_Form(True)
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Purchase Invoice Not Generated!!!", MsgBoxStyle.Critical, "Not Generated!!!")
        End Try
    End Sub
#End Region

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub

#Region "Party Name Visible Changed"
    ''' <summary>
    ''' Showing the party fields blanks them for entry; hiding them fills in the current seller, the
    ''' same values Save_Record uses when the fields are hidden.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible = True Then
            TxtPartyName.Text = ""
            TxtPartyCode.Text = ""
        Else
            TxtPartyName.Text = SoldBy_Name
            TxtPartyCode.Text = SoldBy
        End If
    End Sub
#End Region

#Region "Generate PI NO"
    ''' <summary>
    ''' Starts from GenerateMaxCode's result and walks the grid once in order; each row marked "W"
    ''' in column 7 whose column 9 equals the current number pushes it up by one. Example: a start
    ''' of 50 with rows holding 50 then 51 gives 52. The number is prefixed with "BRC" and returned.
    ''' </summary>
    Private Function Generate_PINo() As String
        Dim IntFSessId As String
        Dim IntBarcodeNo As Integer
        IntFSessId = "1000001"
        IntBarcodeNo = GenerateMaxCode(Sv_TblNm, Sv_ValFld, IntFSessId, "", "", False, "", "", "", "", "", "", "", "")
        For i = 1 To GridData.Rows - 1
            If UCase(Trim(GridData.Cell(i, 7).Text)) = "W" And IntBarcodeNo = Val(GridData.Cell(i, 9).Text) Then
                IntBarcodeNo = Math.Max(Val(GridData.Cell(i, 9).Text), IntBarcodeNo)
                IntBarcodeNo = IntBarcodeNo + 1
            End If
        Next
        TxtQty.Text = Trim("BRC") & IntBarcodeNo
        Return TxtQty.Text
    End Function
#End Region

#Region "Txt Barcode Key Down"
    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        ' Enter (key code 13) looks up the typed barcode and refills the batch list.
        If e.KeyCode = 13 Then
            Get_ProductDetail(True, True)
        End If
    End Sub
#End Region

    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        ' Any arrow key (codes 37 to 40) toggles the search type, as does a double-click.
        If e.KeyCode = 40 Or e.KeyCode = 38 Or e.KeyCode = 37 Or e.KeyCode = 39 Then
            Set_ProdSearchingType()
        End If
    End Sub

    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Set_ProdSearchingType()
    End Sub

    ''' <summary>
    ''' Toggles between barcode ("B") and product-name ("P") search; any value other than "B"
    ''' becomes "B". The product detail is cleared first, then only the active search box is enabled
    ''' and highlighted and the other box is emptied.
    ''' </summary>
    Private Sub Set_ProdSearchingType()
        If UCase(TxtSType.Text) = "B" Then
            TxtSType.Text = "P"
        Else
            TxtSType.Text = "B"
        End If

        Clear_ProdDtl()
        If UCase(TxtSType.Text) = "B" Then
            TxtProdName.Enabled = False
            TxtBarcode.Enabled = True
            TxtBarcode.BackColor = Color.Khaki
            TxtProdName.BackColor = Color.White
            LVItem.Visible = False
            TxtProdName.Text = ""
            TxtBarcode.SelectAll()
            TxtBarcode.Focus()
        ElseIf UCase(TxtSType.Text) = "P" Then
            TxtProdName.Enabled = True
            TxtBarcode.Enabled = False
            TxtBarcode.BackColor = Color.White
            TxtProdName.BackColor = Color.Khaki
            TxtBarcode.Text = ""
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If
    End Sub

#Region "Delete Row"
    ''' <summary>
    ''' After confirmation the active cell's row is removed and the invoice totals are summed again.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
            GridData.Row(GridData.ActiveCell.Row).Delete()
            Display_InvoiceAmount()
        End If
    End Sub

#End Region

#Region "Cash Discount Per Text Changed"
    Private Sub TxtCashDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashDiscPer.TextChanged
        ' CashDis_Status is non-empty only while TxtCashDiscAmt_TextChanged runs; this guard stops
        ' the percent it writes from writing the amount back again.
        If Trim(CashDis_Status) = "" Then
            ' A lone "." is left alone so a decimal can still be typed; negative values reset to
            ' 0.
            If TxtCashDiscPer.Text <> "." Then
                If Val(TxtCashDiscPer.Text) < 0 Then
                    TxtCashDiscPer.Text = 0
                    sender.SelectAll()
                End If
            End If
            ' Values above 100 are rejected and reset to 0; 100 itself passes.
            If Val(sender.text) > 100 Then
                MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
                sender.text = 0
                sender.text = 0
                sender.SelectAll()
                sender.focus()
            Else
                ' The amount is rounded to whole units, e.g. 7.5% of 1234 is 92.55, shown as 93.
                ' Setting it fires TxtCashDiscAmt_TextChanged, which rewrites the percent from the
                ' rounded amount (93 of 1234 gives 7.54) while the guard above keeps this handler
                ' from running again.
                TxtCashDiscAmt.Text = Math.Round(Val(TxtTotalAmount.Text) * Val(sender.text) / 100, 0)
                ' Same net-payable formula as TxtCashDiscAmt_TextChanged and Calc_Charges: total
                ' plus freight minus cash discount and other charges.
                TxtNetPayable.Text = Val(TxtTotalAmount.Text) + Val(TxtFreightAmt.Text) - (Val(TxtCashDiscAmt.Text) + Val(TxtOtherCharges.Text))
            End If
        End If
    End Sub

#End Region

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Clear_ProdDtl()
    End Sub

#Region "Purchase Rate Text Changed"
    Private Sub TxtPurRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPurRate.TextChanged
        ' Amount is rate times quantity, e.g. 12.5 × 4 = 50; it is copied to the discount-less
        ' amount, the base of the line's tax amount.
        TxtAmt.Text = Val(TxtPurRate.Text) * Val(TxtQty.Text)
        TxtDiscLessAmt.Text = Val(TxtAmt.Text)
    End Sub
#End Region

#Region "Text Tax Per Text Changed"
    Private Sub TxtTaxPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxPer.TextChanged
        ' Over 100 resets the percent to 0; otherwise the line's tax and total are recomputed from
        ' the discount-less amount, e.g. 50 at 18% gives 9 tax and 59 total.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!")
            sender.text = 0
            sender.text = 0
            sender.SelectAll()
            sender.focus()
        Else
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub
#End Region

    Private Sub CmbTaxType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTaxType.SelectedIndexChanged
        ' While Flag is 1, changing the tax type discards the line being entered and every grid
        ' line, whose tax % was read from the previous tax type's column.
        If Flag = 1 Then
            Clear_ProdDtl()
            GridData.Rows = 1
            Display_InvoiceAmount()
        End If
    End Sub

#Region "Barcode Focus Lost"
    Private Sub CmbBatchNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBatchNo.LostFocus
        ' Blank or "NONE" entries are skipped; a chosen batch re-reads its rates with no barcode
        ' search, and Fill_Batch False leaves the batch list and its selection as they are.
        If CmbBatchNo.Text <> "" And UCase(CmbBatchNo.Text).Contains("NONE") = False Then
            Get_ProductDetail(False, False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Freight and other charges share this handler, so either change recomputes net payable.
    ''' </summary>
    Private Sub TxtFreightAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFreightAmt.TextChanged, TxtOtherCharges.TextChanged
        Calc_Charges()
    End Sub
    Private Sub Calc_Charges()
        TxtNetPayable.Text = Val(TxtTotalAmount.Text) + Val(TxtFreightAmt.Text) - (Val(TxtCashDiscAmt.Text) + Val(TxtOtherCharges.Text))
    End Sub

End Class
