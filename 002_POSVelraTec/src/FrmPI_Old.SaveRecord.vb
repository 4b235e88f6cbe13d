Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmPI_Old
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Display Invoice Amount"
    ''' <summary>
    ''' Totals the invoice lines into the footer boxes, reading rows 1 to Rows-1 because row 0 is
    ''' the header. It runs after each line add, cell edit, row delete and full reset, so the footer
    ''' follows the grid. With only the header row (Rows = 1) the loop does not run and every total
    ''' shows 0.
    ''' </summary>
    Private Sub Display_InvoiceAmount()
        ' These column indexes must match the order BtnAdd_Click fills: 7 Qty, 9 Disc Amt, 10
        ' Amount after line discount, 13 Tax Amt, 14 Total Amt.
        Const C_Qty = 7
        Const C_Amt = 9
        Const C_Disc = 10
        Const C_NetPayable = 14
        Const C_Taxamt = 13
        Dim TotalQty, TotalDisc, TotalAmt, TotalFreeQty As Double
        Dim TotalTradeDisc, TotalLotDisc As Double

        Dim TotalTaxAmt, TotalInvoiceAmt As Double

        TotalQty = 0
        TotalDisc = 0
        TotalAmt = 0
        TotalFreeQty = 0

        TotalTradeDisc = 0
        TotalLotDisc = 0

        TotalTaxAmt = 0
        TotalInvoiceAmt = 0

        For i = 1 To GridData.Rows - 1
            TotalQty += GridData.Cell(i, C_Qty).DoubleValue
            TotalTradeDisc += GridData.Cell(i, C_Amt).DoubleValue
            TotalLotDisc += GridData.Cell(i, C_Disc).DoubleValue
            TotalTaxAmt += GridData.Cell(i, C_Taxamt).DoubleValue
            TotalInvoiceAmt += GridData.Cell(i, C_NetPayable).DoubleValue
        Next

        TxtTotalQty.Text = Val(TotalQty)
        ' Going by the constants above, TxtAmount gets the sum of column 10 and TxtTradeDisc the
        ' sum of column 9 (the line discount amounts), whatever the variable names say.
        TxtAmount.Text = Val(TotalLotDisc)
        TxtTradeDisc.Text = Val(TotalTradeDisc)
        TxtTotalTaxAmt.Text = Val(TotalTaxAmt)

        ' The grand total is rounded to whole units, and the round-off keeps the difference. For
        ' example, 1234.56 becomes 1235 with round-off 0.44, and 1234.4 becomes 1234 with
        ' round-off -0.4. Math.Round rounds halves to even, so 1234.5 gives 1234 with round-off
        ' -0.5.
        TxtTotalAmount.Text = Round(Val(TotalInvoiceAmt), 0)
        TxtRndOff.Text = Round(Round(Val(TotalInvoiceAmt), 0) - Round(Val(TotalInvoiceAmt), 2), 2)
        ' Net payable starts at the rounded total, and a cash discount lowers it later. Setting it
        ' fires TxtNetPayable_TextChanged, which refreshes LblNetPayable.
        TxtNetPayable.Text = Val(TxtTotalAmount.Text)
    End Sub
#End Region

#Region " Cash Discount On Total Amount "

    ''' <summary>
    ''' Derives the percentage and net payable from a cash discount typed as an amount.
    ''' CashDis_Status stays non-blank while this runs, so the percent box's TextChanged, raised by
    ''' the assignment below, skips its own recalculation. Without that, the two handlers would keep
    ''' rewriting each other.
    ''' </summary>
    Private Sub TxtCashDiscAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCashDiscAmt.TextChanged
        CashDis_Status = "Start..."
        ' Text that reads as zero and has no decimal point (blank, "0" or letters) is set to "0"
        ' and selected, so the next keystroke replaces it. "0." is left alone so a decimal can
        ' still be typed.
        If Val(TxtCashDiscAmt.Text) = 0 And TxtCashDiscAmt.Text.IndexOf(".") = -1 Then
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
        End If

        ' A discount equal to the total is accepted; only a larger one is rejected and reset to 0.
        If Val(TxtCashDiscAmt.Text) > Val(TxtTotalAmount.Text) Then
            MsgBox("Cash Discount Can't be Greater than Total Amount.", MsgBoxStyle.Critical, "Incorrect!!!")
            TxtCashDiscAmt.Text = 0
            TxtCashDiscAmt.SelectAll()
            TxtCashDiscAmt.Focus()
        Else
            ' With no invoice lines the total is 0, so the division is skipped. For example, 50
            ' off a total of 1000 gives 5 (%) and a net payable of 950.
            If Val(TxtTotalAmount.Text) <> 0 Then
                Me.TxtCashDiscPer.Text = Round(Val(sender.text) * 100 / Val(TxtTotalAmount.Text), 2)
            Else
                Me.TxtCashDiscPer.Text = 0
            End If
            Me.TxtNetPayable.Text = Val(TxtTotalAmount.Text) - Val(TxtCashDiscAmt.Text)
        End If
        ' Cleared at the end so that later edits in the percent box recalculate again.
        CashDis_Status = ""
    End Sub

#End Region


    ''' <summary>
    ''' The tooltip repeats the selected text so a value too long for the combo can still be read.
    ''' </summary>
    Private Sub CmbBarcode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBarcode.SelectedIndexChanged
        ToolTip1.SetToolTip(sender, sender.Text)
    End Sub

    ''' <summary>
    ''' Any net payable that reads as zero, blank included, shows as "0.00". Other values show as
    ''' Val gives them, so 950 shows as 950, not 950.00.
    ''' </summary>
    Private Sub TxtNetPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        If Val(LblNetPayable.Text) = 0 Then
            LblNetPayable.Text = "0.00"
        End If
    End Sub

#Region "Check Validate For Save"
    ''' <summary>
    ''' Returns False at the first blank required box, after a message and focusing that box, or
    ''' when the net payable is not positive. Names and messages are built as parallel ";" lists, so
    ''' entry i of one pairs with entry i of the other. The party pair is required only while the
    ''' party box is visible.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean
        Dim C_Ctrl As Control
        Dim C_CtrlArr(), C_CtrlMsgArr() As String
        Dim C_Ctrl_Str, C_CtrlMsg_Str As String

        C_Ctrl_Str = TxtSupplierName.Name & ";" & TxtSuppCode.Name
        C_CtrlMsg_Str = "Enter Supplier Name;Enter Supplier Name"
        If TxtPartyName.Visible = True Then
            C_Ctrl_Str = C_Ctrl_Str & ";" & TxtPartyName.Name & ";" & TxtPartyCode.Name
            C_CtrlMsg_Str = C_CtrlMsg_Str & ";Enter Party Name;Enter Party Name"
        End If


        C_CtrlArr = C_Ctrl_Str.Split(";")
        C_CtrlMsgArr = C_CtrlMsg_Str.Split(";")

        ' Only controls placed directly on PnlBorder are checked. Because the code boxes are in
        ' the list, a blank code fails here even when its name box has text.
        For Each C_Ctrl In PnlBorder.Controls
            For i = 0 To UBound(C_CtrlArr)
                If C_Ctrl.Text = "" And (C_Ctrl.Name = C_CtrlArr(i)) Then
                    MsgBox("Please " & C_CtrlMsgArr(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    C_Ctrl.Focus()
                    Return False
                End If
            Next
        Next

        ' A zero or negative net payable blocks the save, as when a cash discount equals the whole
        ' total.
        If Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        End If

        Return True
    End Function
#End Region
    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click

    End Sub

#Region " Save Records "
    ''' <summary>
    ''' Builds a single INSERT … SELECT statement with one SELECT per filled grid line, joined by
    ''' UNION ALL, and sends it in one FireQuery call after Add_SqlTransaction. Every line repeats
    ''' the invoice header and footer values. On success the form resets; on failure the grid is
    ''' kept for another try.
    ''' </summary>
    Private Sub Save_Record()
        Sql = ""
        Dim C_TblNm, C_Val As String
        Dim PartyCode, PartyName As String
        Dim t_cashDisPercent As String
        C_TblNm = "M_InwardData"
        C_Val = ""
        PartyCode = "" : PartyName = ""



        ' With the party box hidden, the invoice is recorded for SoldBy itself.
        If TxtPartyName.Visible = False Then
            PartyCode = Trim(SoldBy)
            PartyName = Trim(SoldBy_Name)
        Else
            PartyCode = Trim(TxtPartyCode.Text)
            PartyName = Trim(TxtPartyName.Text)
        End If
        Try


            Dim P_ProdCode, P_ProdName, P_BatchNo As String
            Dim P_Qty, P_FreeQty, P_Rate, P_MRP, P_DP As String
            Dim P_TradeDisc, P_TradeAmt, P_Amt, P_Disc As String
            Dim P_Tax, P_TaxAmt, P_PStatus, P_AVal, P_AValAmt As String
            Dim P_NetPayable, P_TotalAmount As String
            ' The line discount footer plus the cash discount, e.g. 40 + 50 = 90; by position it
            ' lands in TotalDiscount.
            t_cashDisPercent = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)
            For i = 1 To GridData.Rows - 1
                ' Rows with a blank product code, such as a spare last row, are skipped.
                If GridData.Cell(i, 1).Text <> "" Then
                    P_AVal = 0 : P_AValAmt = 0
                    P_Tax = 0 : P_PStatus = 0
                    P_ProdCode = Trim(GridData.Cell(i, 1).Text)
                    P_ProdName = Trim(GridData.Cell(i, 2).Text)
                    P_MRP = Trim(GridData.Cell(i, 3).DoubleValue)
                    P_DP = Trim(GridData.Cell(i, 4).DoubleValue)
                    P_Rate = Trim(GridData.Cell(i, 5).DoubleValue)
                    P_BatchNo = Trim(GridData.Cell(i, 6).Text)
                    P_Qty = Trim(GridData.Cell(i, 7).DoubleValue)
                    P_FreeQty = Trim(GridData.Cell(i, 8).DoubleValue)
                    P_Amt = Trim(GridData.Cell(i, 9).DoubleValue)         ' Amount
                    P_Disc = Trim(GridData.Cell(i, 10).DoubleValue)
                    P_TradeDisc = Trim(GridData.Cell(i, 11).DoubleValue)
                    P_TradeAmt = Trim(GridData.Cell(i, 12).DoubleValue)
                    P_TaxAmt = Trim(GridData.Cell(i, 13).DoubleValue)
                    P_NetPayable = Trim(GridData.Cell(i, 14).DoubleValue)
                    P_TotalAmount = Val(P_Amt) + Val(P_AValAmt)

                    If C_Val <> "" Then C_Val = C_Val & " UNION ALL "

                    ' Values are matched to the column list below by position only, so a column
                    ' added to one list must go in the same place in the other. Text has single
                    ' quotes doubled so it stays inside its SQL literal; numbers pass through Val,
                    ' so text that is not a number becomes 0. GrNo is the highest GrNo for this
                    ' session and InwardBy plus 1, or 1 when there is none; InwardNo is
                    ' Prfx_PI/SoldBy/that number. Because the whole SELECT is read before anything
                    ' is inserted, all lines of one invoice share the same GrNo.
                    C_Val = C_Val & "SELECT " & Val(FSessId) & _
                                           ",'" & Replace(Trim(SoldBy), "'", "''") & "','" & Replace(Trim(SoldBy_Name), "'", "''") & "'," & _
                                           "(Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End From " & C_TblNm & " Where FSessId='" & Val(FSessId) & "' And InwardBy='" & Replace(Trim(SoldBy), "'", "''") & "')," & _
                                           "(Select '" & Replace(Trim(Prfx_PI), "'", "''") & "/' + '" & Replace(Trim(SoldBy), "'", "''") & "/'+ Cast((Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End From " & C_TblNm & " Where FSessId='" & Val(FSessId) & "' And InwardBy='" & Replace(Trim(SoldBy), "'", "''") & "') as Varchar))," & _
                                           "'" & Replace(Trim(TxtSuppCode.Text), "'", "''") & "','" & Replace(Trim(TxtSupplierName.Text), "'", "''") & "','" & _
                                           Format(ServerDate, "dd-MMM-yyyy") & "','" & Format(ServerDate, "dd-MMM-yyyy") & "','" & Format(DTPDate.Value, "dd-MMM-yyyy") & "'," & _
                                           "'" & Replace(Trim(TxtRefNo.Text), "'", "''") & "','" & Replace(Trim(P_ProdCode), "'", "''") & "','" & Replace(Trim(P_ProdName), "'", "''") & "'" & _
                                           ",'" & Replace(Trim(P_BatchNo), "'", "''") & "','" & Replace(Trim(P_BatchNo), "'", "''") & "','" & _
                                           Val(P_Qty) & "','" & Val(P_AVal) & "','" & _
                                           Val(P_MRP) & "','" & Val(P_DP) & "','" & Val(P_Rate) & "','" & _
                                           Val(P_FreeQty) & "','" & _
                                           Val(P_Amt) & "','" & Val(P_AValAmt) & "','" & _
                                           Val(P_Disc) & "','" & Val(P_TradeAmt) & "','" & Val(P_TaxAmt) & "','" & _
                                           Val(P_Tax) & "','" & Val(P_PStatus) & "','" & _
                                           Val(P_TotalAmount) & "','" & Val(P_NetPayable) & "','Y','" & _
                                           Val(TxtAmount.Text) & "','" & _
                                           Val(TxtTradeDisc.Text) & "','" & Val(0) & "','" & _
                                           Val(TxtCashDiscAmt.Text) & "','" & Val(TxtTotalQty.Text) & "','" & _
                                           Val(0) & "','" & Val(t_cashDisPercent) & "','" & Val(TxtTotalTaxAmt.Text) & "','" & _
                                           Val(0) & "','" & Val(TxtRndOff.Text) & "','" & Val(TxtNetPayable.Text) & "','" & _
                                           Replace(Trim(TxtRemarks.Text), "'", "''") & "','Y','" & Replace(Trim(PartyCode), "'", "''") & "','" & Replace(Trim(PartyName), "'", "''") & "','P','" & _
                                           Val(UserId) & "','" & Replace(Trim(LoginUserNm), "'", "''") & "','" & Trim("v25.01.001") & "','" & Val(TxtCashDiscPer.Text) & "'"
                End If
            Next
            ' The column list is prefixed to the UNION ALL of SELECTs, so every line row becomes
            ' one inserted row.
            Sql = "INSERT INTO " & C_TblNm & "(FSessId, InwardBy, InwardByName, GrNo, InwardNo, SupplierCode, " & _
                         "SupplierName, OrderDate, DeliveryDate, RecvDate, RefNo, ProdCode, ProdName, BatchNo, " & _
                         "Barcode, Qty, FreeQty, PRate, MRP, DP, " & _
                         "TradeDiscount, TradeAmount, LotDiscount, Amount, Tax, " & _
                         "TaxAmt, AValue, AValueAmt, DiscountAmt, " & _
                         "TotalAmt, PStatus, TotalAmount, " & _
                         "TotalTradeDiscount, TotalLotDiscount, TotalCashDiscount, " & _
                         "TotalQty, TotalFreeQty, TotalDiscount, TotalTaxAmt, TotalEAmt, RndOff, NetPayable, Remarks, ActiveStatus, InwardFor, InwardForName, " & _
                         "Status, UserId, UserName, Version, CashDiscPer)" & C_Val

            Sql = Add_SqlTransaction(Sql)
            ' A True result means the batch ran; only then are the grid and footer cleared by
            ' Reset_Form(True).
            If MyWs.FireQuery(Sql, DsnName, UserName, Passw) = True Then
                MsgBox("Purchase Invoice Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
                Reset_Form(True)
            Else
                MsgBox("Purchase Invoice not saved!!!", MsgBoxStyle.Critical, "Not Generated!!!")
            End If

        Catch Exp As Exception
            ' Any exception is shown as its message, and the form keeps its data.
            MsgBox(Exp.Message)
            Exit Sub
        End Try
    End Sub
#End Region

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub

    ''' <summary>
    ''' Showing the party box empties it for a fresh choice. Hiding it fills it with SoldBy's code
    ''' and name, the same values Save_Record uses while it is hidden.
    ''' </summary>
    Private Sub TxtParty_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtPartyName.VisibleChanged
        If TxtPartyName.Visible = True Then
            TxtPartyName.Text = ""
            TxtPartyCode.Text = ""
        Else
            TxtPartyName.Text = SoldBy_Name
            TxtPartyCode.Text = SoldBy
        End If
    End Sub

    Private Function Generate_PINo() As String
        Dim t_MaxNo As Integer
        Dim t_MaxNo_Str As String

        t_MaxNo_Str = "1000001"
        t_MaxNo = GenerateMaxCode(Sv_TblNm, Sv_ValFld, t_MaxNo_Str, "", "", False, "", "", "", "", "", "", "", "")

        For i = 1 To GridData.Rows - 1
            If UCase(Trim(GridData.Cell(i, 7).Text)) = "W" And t_MaxNo = Val(GridData.Cell(i, 9).Text) Then
                t_MaxNo = Max(Val(GridData.Cell(i, 9).Text), t_MaxNo)
                t_MaxNo = t_MaxNo + 1
            End If
        Next
        TxtQty.Text = Trim("BRC") & t_MaxNo

        Return TxtQty.Text
    End Function

    Private Sub aBC()
        Dim C_TblNm As String
        C_TblNm = "M_InwardData"
        Sql = "SELECT " & Val(FSessId) & _
                                           ",'" & Trim(SoldBy) & "','" & Trim(SoldBy_Name) & "'," & _
                                           "(Select IsNull(Max(GrNo),100001)+1 From " & C_TblNm & ")," & _
                                           "(Select '" & Trim(Prfx_PI) & "/' + '" & Trim(SoldBy) & "/'+ Cast((Select IsNull(Max(GrNo),100001)+1 From " & C_TblNm & ") as Varchar))"

        TxtRemarks.Text = Sql

        MsgBox(Sql)
    End Sub

#Region " Barcode Scanning "
    ''' <summary>
    ''' Enter runs the barcode lookup, which fills the line or shows why it could not and clears it.
    ''' </summary>
    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Get_ProductDetail(True)
        End If
    End Sub
#End Region

#Region " Manage Search String For Product "

    ''' <summary>
    ''' Arrow keys in the mode box toggle between barcode and name search instead of moving the
    ''' caret.
    ''' </summary>
    Private Sub TxtSType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSType.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Set_ProdSearchingType()
        End If
    End Sub

    Private Sub TxtSType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSType.DoubleClick
        Set_ProdSearchingType()
    End Sub

    ''' <summary>
    ''' "B" switches to "P", and any other value, blank included, switches to "B". The line details
    ''' are cleared first. Then only the box for the chosen mode is enabled and shaded khaki, and
    ''' the other box is emptied so no stale value is left.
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

#End Region

    ''' <summary>
    ''' Deletes the grid's active row after confirmation, as Ctrl+Del in the grid does, then
    ''' recomputes the footer.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
            GridData.Row(GridData.ActiveCell.Row).Delete()
            Display_InvoiceAmount()
        End If
    End Sub

End Class
