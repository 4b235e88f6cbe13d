' This partial form totals the ticked rows of a purchase-order receipt grid into summary text
' boxes and works out a net payable from the total, freight, other charges and cash discount.
' Display_Amount has two modes. The full mode sums the grid columns. The freight mode, used by the
' freight and other-charge text handlers, reuses the already rounded TxtTotalAmount. Validation
' messages go to LblImgMsg, which the TmrMsg timer blinks until a stored target second comes
' round. Saving runs Check_IsValidateForSave first and calls Save_Record only if it returns True.
Imports System.Data.SqlClient
Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents CmbGST As System.Windows.Forms.ComboBox
    Friend WithEvents GridDetail As FlexCell.Grid
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkDateWs As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxAll As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSupplierName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents DTPTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker

#Region "Global Declaration"
    ''' <summary>
    ''' Second of the minute recorded on each timer tick. Show_N_Hide_Prompt compares it with
    ''' POR_MsgScnds to hide the message panel.
    ''' </summary>
    Dim CScnd As Integer
#End Region

    ''' <summary>
    ''' Fixed column indexes in GridDetail. The CGST and IGST amount columns are summed by
    ''' Display_Amount.
    ''' </summary>
    Const ClmNo_HSNCode As Integer = 41

    Const ClmNo_UOM As Integer = 42

    Const ClmNo_CGST As Integer = 43

    Const ClmNo_CGSTAmt As Integer = 44

    Const ClmNo_IGST As Integer = 45

    Const ClmNo_IGSTAmt As Integer = 46

    ''' <summary>
    ''' When Calc_OnlyFreight_OtherCharg is True, the grid is not read. TotalAmt is taken from
    ''' TxtTotalAmount, so only freight, other charges and cash discount can change the net payable.
    ''' </summary>
    Public Sub Display_Amount(Optional ByVal Calc_OnlyFreight_OtherCharg As Boolean = False)
        Dim i As Integer
        Dim TotalAmt As Double
        Dim NetAmount As Double
        Dim OtherCharges As Double
        Dim FreightAmt, CashDiscAmt As Double
        Dim LMinQty, LQty, LQty1, LFreeQty, LFreeSchQty, LNetPay, LNetRate, LBillRate As Double
        Dim LNetSchPer, LNetSchAmt, LSchPer, LNetDiscPer, LDiscPer, LNetDiscAmt, LDiscAmt As Double
        Dim LSchAmt, LTradeDisc, LTotalDedc As Double
        Dim LTaxAmt, LIGST, LCGST As Double

        Dim LShortAmt, LDemageAmt, LExpiredAmt As Double

        LQty = 0
        LFreeQty = 0
        LFreeSchQty = 0
        LNetSchPer = 0
        LNetSchAmt = 0
        LSchPer = 0
        LDiscAmt = 0
        LTradeDisc = 0
        LTaxAmt = 0
        LCGST = 0
        LIGST = 0
        LMinQty = 0
        LQty1 = 0
        LShortAmt = 0
        LDemageAmt = 0
        LExpiredAmt = 0
        TotalAmt = 0
        NetAmount = 0
        OtherCharges = 0
        FreightAmt = 0
        CashDiscAmt = 0
        If Calc_OnlyFreight_OtherCharg = True Then
        Else
            ' Row 0 is skipped. Only rows whose column 1 holds "1" (the tick mark) add to the
            ' totals, so unticked rows leave every total untouched.
            For i = 1 To GridDetail.Rows - 1
                If GridDetail.Cell(i, 1).Text <> "1" Then Continue For
                LQty = LQty + Val(GridDetail.Cell(i, 16).DoubleValue)
                LQty1 = LQty1 + Val(GridDetail.Cell(i, 17).DoubleValue)
                LMinQty = LMinQty + Val(GridDetail.Cell(i, 18).DoubleValue)
                LFreeQty = LFreeQty + Val(GridDetail.Cell(i, 19).DoubleValue)
                LFreeSchQty = LFreeSchQty + Val(GridDetail.Cell(i, 20).DoubleValue)
                LNetPay = LNetPay + Val(GridDetail.Cell(i, 22).DoubleValue)
                NetAmount = NetAmount + Val(GridDetail.Cell(i, 27).DoubleValue)
                LTaxAmt = LTaxAmt + Val(GridDetail.Cell(i, 30).DoubleValue)
                LCGST = LCGST + Val(GridDetail.Cell(i, ClmNo_CGSTAmt).DoubleValue)
                LIGST = LIGST + Val(GridDetail.Cell(i, ClmNo_IGSTAmt).DoubleValue)
                LTradeDisc = LTradeDisc + Val(GridDetail.Cell(i, 29).DoubleValue)
                TotalAmt = TotalAmt + Val(GridDetail.Cell(i, 31).DoubleValue)
                LShortAmt = LShortAmt + Val(GridDetail.Cell(i, 37).DoubleValue)
                LDemageAmt = LDemageAmt + Val(GridDetail.Cell(i, 38).DoubleValue)
                LExpiredAmt = LExpiredAmt + Val(GridDetail.Cell(i, 39).DoubleValue)
                LTotalDedc = LTotalDedc + Val(GridDetail.Cell(i, 40).DoubleValue)
            Next i

            ' Grid columns 16 to 20 and 22 go, in that order, to the ordered, received, short,
            ' damaged, expired and remaining quantity boxes, whatever the local variable names
            ' suggest.
            TxtOrdQty.Text = Val(LQty)
            TxtRecvQty.Text = Val(LQty1)
            TxtShortQty.Text = Val(LMinQty)
            TxtDemageQty.Text = Val(LFreeQty)
            TxtExpiredQty.Text = Val(LFreeSchQty)
            TxtRemQty.Text = Val(LNetPay)
            TxtAmount.Text = Val(NetAmount)
            TxtTaxAmt.Text = Val(LTaxAmt)
            TxtCGSTAmt.Text = Val(LCGST)
            TxtIGSTAmt.Text = Val(LIGST)
            TxtTradeDisc.Text = Val(LTradeDisc)
            TxtShortAmt.Text = Val(LShortAmt)
            TxtDemageAmt.Text = Val(LDemageAmt)
            TxtExpiredAmt.Text = Val(LExpiredAmt)
            TxtTotalDedc.Text = Val(LTotalDedc)
        End If

        LTradeDisc = Val(TxtTradeDisc.Text)

        If Calc_OnlyFreight_OtherCharg = True Then TotalAmt = Val(TxtTotalAmount.Text)
        ' With no positive total, all three charges are reset to zero. When this write actually
        ' changes the freight or other-charges text, their TextChanged handler runs
        ' Display_Amount(True) again before this pass goes on.
        If Val(TotalAmt) <= 0 Then
            TxtOtherCharges.Text = 0
            TxtFreightAmt.Text = 0
            TxtCashDiscAmt.Text = 0
        End If

        ' Freight and other charges are kept as whole numbers. Math.Round uses banker's rounding,
        ' so 12.6 becomes 13 but 12.5 becomes 12. Writing the rounded value back can fire
        ' TextChanged once more, and the nested pass then sees a whole number, so the writes
        ' settle.
        TxtOtherCharges.Text = Math.Round(Val(TxtOtherCharges.Text), 0)
        TxtFreightAmt.Text = Math.Round(Val(TxtFreightAmt.Text), 0)
        If TxtOtherCharges.Text.Contains(".") Then ToolTip1.SetToolTip(TxtOtherCharges, "Only Round Off Value Allowed!!!")
        If TxtFreightAmt.Text.Contains(".") Then ToolTip1.SetToolTip(TxtFreightAmt, "Only Round Off Value Allowed!!!")

        OtherCharges = Val(TxtOtherCharges.Text)
        FreightAmt = Val(TxtFreightAmt.Text)
        CashDiscAmt = Val(TxtCashDiscAmt.Text)
        ' Round-off is the whole-number total minus the total to two decimals. For example,
        ' 1234.567 gives 1235 − 1234.57 = 0.43, and 1234.4 gives −0.4. In freight mode TotalAmt is
        ' already whole, so this comes out as 0.
        TxtRndOff.Text = Math.Round(Math.Round(TotalAmt, 0) - Math.Round(TotalAmt, 2), 2)
        TxtTotalAmount.Text = Math.Round(TotalAmt, 0)

        ' Freight is added while cash discount and other charges are both subtracted. For example,
        ' 1000 + 50 − (20 + 10) = 1020, which is then rounded to a whole number.
        LNetPay = Val(TotalAmt) + Val(FreightAmt) - (Val(CashDiscAmt) + Val(OtherCharges))
        TxtNetPayable.Text = Math.Round(LNetPay, 0)
    End Sub

    ''' <summary>
    ''' One handler serves both the freight and the other-charges boxes. It recalculates without
    ''' rereading the grid.
    ''' </summary>
    Private Sub TxtFreightAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFreightAmt.TextChanged, TxtOtherCharges.TextChanged
        Call Display_Amount(True)
    End Sub

    Private Sub TxtNetPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetPayable.TextChanged
        ' Copies the payable into the display label and shows "0.00" instead of a bare zero.
        LblNetPayable.Text = Val(TxtNetPayable.Text)
        If Val(LblNetPayable.Text) = 0 Then LblNetPayable.Text = "0.00"
    End Sub

    Private Sub ChkDateWs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDateWs.CheckedChanged
        DTPFrom.Enabled = ChkDateWs.Checked
        DTPTo.Enabled = ChkDateWs.Checked
    End Sub

    Private Sub CmbTaxBase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTaxBase.LostFocus
        ' A tax base of "P" disables the GST combo. An invoice type of "BOS" disables it
        ' regardless of the tax base. The form is then reset with code "TB".
        If Trim(UCase(CmbTaxBase.SelectedValue)) = "P" Then
            CmbGST.Enabled = 0
        Else
            CmbGST.Enabled = 1
        End If
        If UCase(Trim(CmbInvoiceType.SelectedValue)) = "BOS" Then CmbGST.Enabled = 0
        Reset_Form("TB")
    End Sub

    Private Sub CmbTaxType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTaxType.LostFocus
        Reset_Form("TT")
    End Sub

    Private Sub TxtTaxPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxPer.LostFocus
        ' A tax percentage above 100 is rejected: the box is set to 0 and Reset_Form is skipped.
        ' Any message text left in LblImgMsg starts the blink timer, and an empty label stops it.
        If Val(TxtTaxPer.Text) > 100 Then
            LblImgMsg.Text = "Please Check!!!" & vbNewLine & "Tax(%) Can't be greater than 100."
            TxtTaxPer.Text = 0
        Else
            Reset_Form("TP")
        End If
        If LblImgMsg.Text = "" Then TmrMsg.Stop() Else TmrMsg.Start()
    End Sub

    Private Sub LnkLblInvWs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLblInvWs.Click
        Me.Cursor = Cursors.WaitCursor
        Load_Order()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ChkBxAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxAll.CheckedChanged
        TxtSupplierName.Text = ""
        ' Ticking "all" clears and locks the supplier box, shows "ALL" in it, and hides the main
        ' window's search panel. Unticking it reopens the box for typing and gives it focus.
        If ChkBxAll.Checked = True Then
            TxtSupplierName.Enabled = 0
            TxtSupplierName.Text = "ALL"
            ChkBxAll.BackColor = Color.White
            If FrmMDINew.PnlSearching.Visible = True Then FrmMDINew.PnlSearching.Visible = 0
        Else
            TxtSupplierName.Enabled = 1
            TxtSupplierName.Focus()
            ChkBxAll.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub ChkAllParty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAllParty.CheckedChanged
        TxtPartyName.Text = ""
        ' Same pattern as the supplier checkbox, applied to the party name box.
        If ChkAllParty.Checked = True Then
            TxtPartyName.Enabled = 0
            TxtPartyName.Text = "ALL"
            ChkAllParty.BackColor = Color.White
            If FrmMDINew.PnlSearching.Visible = True Then FrmMDINew.PnlSearching.Visible = 0
        Else
            TxtPartyName.Enabled = 1
            TxtPartyName.Focus()
            ChkAllParty.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub LblImgMsg_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImgMsg.MouseHover
        ToolTip1.SetToolTip(LblImgMsg, LblImgMsg.Text)
    End Sub

    Private Sub Show_N_Hide_Prompt()
        Dim LBoo As Boolean
        ' The message label is visible on even seconds and hidden on odd ones, which makes it
        ' blink. The panel is hidden once the target second matches CScnd, which still holds the
        ' second of the previous tick.
        If TimeOfDay.Second Mod 2 = 0 Then
            LBoo = True
        ElseIf TimeOfDay.Second Mod 2 = 1 Then
            LBoo = False
        End If
        LblImgMsg.Visible = LBoo
        If Val(POR_MsgScnds) = Val(CScnd) Then PnlImg.Visible = False
    End Sub


    Private Sub TmrMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMsg.Tick
        Show_N_Hide_Prompt()
        ' CScnd is updated only after the prompt check, so each comparison lags one tick behind.
        CScnd = Date.Now.Second
    End Sub

    Private Sub LblImgMsg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImgMsg.TextChanged
        ' Clearing the message resets the target second to 0 without stopping the timer.
        If Trim(LblImgMsg.Text) = "" Then
            POR_MsgScnds = 0
            Exit Sub
        End If
        PnlImg.Visible = True
        ' The target second is ten seconds ahead, wrapped into 0–59. For example, a message set at
        ' second 55 gives 65 − 60 = 5.
        POR_MsgScnds = Date.Now.Second
        POR_MsgScnds = POR_MsgScnds + 10
        If Val(POR_MsgScnds) > 59 Then POR_MsgScnds = POR_MsgScnds - 60
    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

#Region "Save Record"
    ''' <summary>
    ''' Checks run in order: tax base, tax type, at least one ticked grid row, then a positive net
    ''' payable. The first failure shows a message, moves focus to the relevant control and returns
    ''' False.
    ''' </summary>
    Private Function Check_IsValidateForSave() As Boolean
        Dim I As Short
        Dim LRow As Integer
        Dim LSelected As Short
        Dim J As Short


        If Trim(CmbTaxBase.Text) = "" Then
            MsgBox("Please Select Tax Base First.", MsgBoxStyle.Critical, "Please Check!!")
            CmbTaxBase.Focus()
            Return False
        End If

        If Trim(CmbTaxType.Text) = "" Then
            MsgBox("Please Select Tax Type First.", MsgBoxStyle.Critical, "Please Check!!")
            CmbTaxType.Focus()
            Return False
        End If

        LRow = GridDetail.ActiveCell.Row
        '''' Check atleast 1 Record Selected
        For J = 1 To GridDetail.Rows - 1
            ' A row counts as selected only when its column 1 text is exactly "1", the same test
            ' Display_Amount uses.
            If GridDetail.Cell(J, 1).Text = "1" Then
                LSelected = LSelected + 1
            End If
        Next J

        If LSelected = 0 Then
            MsgBox("Please Select any Record First.", MsgBoxStyle.Critical, "Please Select!!")
            GridDetail.Focus()
            GridDetail.Cell(1, 1).SetFocus()
            Return False
        End If

        ' Uses the payable figure already computed by Display_Amount rather than recomputing it
        ' from the grid.
        If Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Invoice Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            CmbCourier.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled while validation and Save_Record run, which blocks repeated
        ' clicks. It is re-enabled afterwards whether or not the save went ahead.
        BtnSave.Enabled = 0

        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then Call Save_Record()
        BtnSave.Enabled = 1

        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        ' Resets the form using the "DF" code.
        Reset_Form("DF")
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

End Class
