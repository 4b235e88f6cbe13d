' Fills each bill grid row's GST columns from the product's tax master row. It chooses intra-state
' or inter-state rates by comparing the party's state code with the seller's. The class also keeps
' the commission and change-due labels in step with the typed amounts, and sets hover tooltips. It
' prints the bill found by MAC_Address in A4 or POS layout from the print panel. If a contact
' number already belongs to a member, the sale can be handed to the repurchase form, which closes
' this one. Toggling DP billing or leaving the tax type calls Reset_Form, which clears what was
' entered.
Imports FlexCell
Imports NewTexBoxControl
Imports DevComponents.DotNetBar

Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Constant Colm Declarations"

#End Region

#Region "GST Function"

    ''' <summary>
    ''' Writes the tax type code into column 27 and the rates into column 28 and the CGST and IGST
    ''' columns of row Rw. It returns False only when the product has no tax master row, after
    ''' showing a message. When IsTaxApplied is "N" or SoldBy_Allow_InvoiceType is "S", it zeroes
    ''' the rates, sets type "E" and returns True without querying.
    ''' </summary>
    Private Function LoadMemTax(ByVal Rw As Integer, ByVal IsTaxApplied As String) As Boolean
        Dim dsTax As New DataSet
        Dim VatTaxPer, STaxPer As Double
        Dim sSql As String
        Dim dsLocal As New DataSet
        Dim StType As String
        Dim SaleAmount As Double
        Dim CstPer As Double
        StType = "E"
        CstPer = 0.0
        If IsTaxApplied = "N" Or Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
            GridData.Cell(Rw, 27).Text = StType
            'Tax Info... only sale 
            GridData.Cell(Rw, 28).Text = 0
            GridData.Cell(Rw, ClmNo_CGST).Text = 0
            GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Return True
        End If
        ' Single quotes in the product id are doubled so the id stays inside the SQL literal; only
        ' the first returned row is read below.
        sSql = "Select a.ProdCode,a.VatTax,a.CSTTax,a.STax From M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim(GridData.Cell(Rw, ClmNo_ProdId).Text), "'", "''") & "'" 'Show Only Specific Product Taxes
        MyWs.RetrData(dsTax, "M_TaxMaster", sSql, DsnName, UserName, Passw)
        If dsTax.Tables("M_TaxMaster").Rows.Count > 0 Then
            Dim SoldToStateCode, SoldByStateCode As Integer
            SoldToStateCode = Val(TxtPartyStateCode.Text)
            SoldByStateCode = ModuleFun.SoldByStateCode
            ' A blank or non-numeric party state code gives 0 and is treated as the seller's own
            ' state. For example, with the box blank and a seller code of 27, SoldTo becomes 27
            ' and the intra-state branch runs.
            If SoldToStateCode = 0 Then
                SoldToStateCode = SoldByStateCode
            End If
            ' With party code 29 and seller code 27 the codes differ, so Case Else applies: the
            ' VATTax rate goes to the IGST column and the type becomes "I".
            Select Case Val(SoldToStateCode)
                Case Val(SoldByStateCode) 'Intra State Tax...
                    ' Intra-state puts the STax rate into column 28 and the CSTTax rate into the
                    ' CGST column, and zeroes IGST.
                    STaxPer = Val(dsTax.Tables("M_TaxMaster").Rows(0).Item("STax"))
                    CstPer = Val(dsTax.Tables("M_TaxMaster").Rows(0).Item("CSTTax"))
                    StType = "CS"
                Case Else 'Inter State Tax...
                    STaxPer = Val(dsTax.Tables("M_TaxMaster").Rows(0).Item("VATTax"))
                    CstPer = 0.0
                    StType = "I"
            End Select
            If Trim(UCase(StType)) = Trim(UCase("CS")) Then
                GridData.Cell(Rw, 28).Text = Val(STaxPer)
                'Tax Info... only sale 
                GridData.Cell(Rw, ClmNo_CGST).Text = Val(CstPer)
                GridData.Cell(Rw, ClmNo_IGST).Text = 0
            Else
                ' Inter-state keeps only the IGST rate, so column 28 and CGST are zeroed to clear
                ' any earlier intra-state values on the same row.
                GridData.Cell(Rw, ClmNo_IGST).Text = Val(STaxPer)
                'Tax Info... only sale 
                GridData.Cell(Rw, 28).Text = 0
                GridData.Cell(Rw, ClmNo_CGST).Text = 0
            End If
            GridData.Cell(Rw, 27).Text = StType
            Return True
        Else
            MsgBox("Tax Not Registered.", MsgBoxStyle.Information, "Billing")
            Return False
        End If
    End Function


#End Region

#Region "TxtAmount Events"

    Private Sub TxtAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged
        ' Runs on every keystroke; Val turns non-numeric text into 0 before the commission is
        ' computed with mode "V".
        LblCommssnRecvdAmt.Text = Calc_RecvdCommssnOnSale(Val(TxtAmount.Text), "V") 'Added Commssn On Sale Recvd
    End Sub

#End Region

    Private Sub Show_CommssnOnSale()
        ' Both labels follow the same Commssn_RecvdOnSale flag, so they show or hide together.
        LblCommssnRecvd.Visible = Commssn_RecvdOnSale
        LblCommssnRecvdAmt.Visible = Commssn_RecvdOnSale
    End Sub

    Private Sub LblCommssnRecvdAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCommssnRecvdAmt.MouseHover
        'Show ToolTip
        ToolTip1.SetToolTip(LblCommssnRecvdAmt, "")
        ' The tooltip is cleared first, so it stays blank for a zero or non-numeric amount. With a
        ' rate of 2 and an amount of 500 it reads "2% Commission Received on Amount: 500/-".
        If Val(TxtAmount.Text) > 0 Then ToolTip1.SetToolTip(LblCommssnRecvdAmt, Val(ModuleFun.Commssn_RecvdOnSalePer) & "% Commission Received on Amount: " & Val(TxtAmount.Text) & "/-")
    End Sub

#Region "Batch No LostFocus Event"

    Private Sub CmbBatchNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBatchNo.LostFocus
        ' Skips the product lookup when the batch is blank or contains "NONE" in any letter case.
        If CmbBatchNo.Text <> "" And Not UCase(CmbBatchNo.Text).Contains("NONE") Then Get_ProductDetail(False, False)
    End Sub

#End Region

#Region "Use Stock On DP Checked Chnaged"

    ''' <summary>
    ''' Handles both Click and CheckedChanged, so one click can run Reset_Form twice. Checked means
    ''' billing on DP, so CustBill_BillingOnMRP is set to the opposite.
    ''' </summary>
    Private Sub ChkBxBillOnDp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBillOnDp.Click, ChkBxBillOnDp.CheckedChanged
        Reset_Form(True, True)
        If ChkBxBillOnDp.Checked Then CustBill_BillingOnMRP = False Else CustBill_BillingOnMRP = True
    End Sub

#End Region

#Region "Print Bill"

    Private Sub PrintBill()
        Dim CustomerBillNo As String
        ' The bill number is looked up by MAC_Address; a blank result hides the print panel and
        ' resets the form instead of printing.
        CustomerBillNo = Get_LastBillNo(MAC_Address, "", False)
        If Trim(CustomerBillNo) = "" Then
            MsgBox("Bill Not Found.", MsgBoxStyle.Critical, "Sorry!!!")
            PnlPrint.Visible = False
            Reset_Form(True, True)
            Exit Sub
        End If
        Try
            ' A4 passes False and POS passes True as the fifth argument. With neither radio
            ' checked, the method leaves without hiding the panel.
            If RbA4Bill.Checked Then
                Call Print_Bill(Trim(CustomerBillNo), False, False, Val(FSessId), False, False)
            ElseIf RbPOSBill.Checked Then
                Call Print_Bill(Trim(CustomerBillNo), False, False, Val(FSessId), True, False)
            Else
                Exit Sub
            End If
            ' Hiding comes after the print call, so after an exception the panel stays open for
            ' another try.
            PnlPrint.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")
        End Try
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The button is disabled while printing so a second click cannot start another print
        ' before the first returns.
        BtnPrint.Enabled = False
        BtnPrint.Cursor = Cursors.WaitCursor
        Call Me.PrintBill()
        BtnPrint.Enabled = True
        BtnPrint.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        BtnClose.Enabled = False
        BtnClose.Cursor = Cursors.WaitCursor
        PnlPrint.Visible = False
        BtnClose.Enabled = True
        BtnClose.Cursor = Cursors.Default
    End Sub

    Private Sub RbA4Bill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbPOSBill.CheckedChanged, RbA4Bill.CheckedChanged
        ' Both radios are reset to regular and then only the checked one is bolded; the handler is
        ' wired to both radios.
        RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RbPOSBill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        If RbA4Bill.Checked Then RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        If RbPOSBill.Checked Then RbPOSBill.Font = New System.Drawing.Font("Verdana", 8.25!, Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

    Private Sub TxtRecvAmt_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRecvAmt.TextChanged
        ' Change due is the received amount minus net payable, rounded to 2 places: 500 received
        ' against 437.456 gives 62.54. Any smaller amount shows 0.
        If Val(TxtRecvAmt.Text) > Val(TxtNetPayable.Text) Then
            LblRetToCust.Text = Math.Round(Val(TxtRecvAmt.Text) - Val(TxtNetPayable.Text), 2)
        Else
            LblRetToCust.Text = 0
        End If
    End Sub

    Private Sub CmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbState.LostFocus
        ' This code is the value LoadMemTax compares against the seller's state code.
        TxtPartyStateCode.Text = Val(CmbState.SelectedValue)
    End Sub

    ''' <summary>
    ''' Acts only when DP billing is checked. No path assigns a return value, so it returns the
    ''' default False.
    ''' </summary>
    Private Function Check_MobileNo_Joining(ByVal MobileNo As String) As Boolean
        If Not ChkBxBillOnDp.Checked Then Exit Function
        ' The flag is reset on each call and set True only when the user declines the repurchase.
        Cust_MobNo_AlreadyExists_As_Mem = False
        Dim MMID As Object = ""
        Dim MemName As String = ""
        Dim MemStr As String
        MobileNo = Trim(MobileNo)
        Dim MemDetail() As String
        ' The values "0", blank and "N.A." skip both the member lookup and the focus move.
        If Trim(MobileNo) <> "0" And Trim(MobileNo) <> "" And Trim(MobileNo) <> "N.A." Then
            MemStr = Get_MemberName(MobileNo, True, True, "")
            ' The lookup result is split on ";": field 0 is read as the name and field 12 as the
            ' ID, so a non-empty result is expected to hold at least 13 fields.
            MemDetail = MemStr.Split(";")
            If Trim(MemStr) <> "" Then
                MemName = MemDetail(0)
                MMID = MemDetail(12)
                If MessageBox.Show("This Mobile Number is Already Registered With This Distributor." & vbNewLine & _
                            "-------------------------------------------------------------------" & vbNewLine & _
                            "ID No.: " & MMID & "" & vbNewLine & _
                            "Name: " & MemName & "" & vbNewLine & _
                            "-------------------------------------------------------------------" & vbNewLine & _
                            "Do You Want To Repurchase With This ID No.", _
                            "Mobile No. Already Registered!!!!", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then
                    FrmRepurchaseBill.Cursor = Cursors.WaitCursor
                    FrmRepurchaseBill.MdiParent = FrmMDINew
                    FrmRepurchaseBill.Show()
                    FrmRepurchaseBill.ChkBxUseCash.Checked = True
                    ' The party code is set before Get_MemberDetail runs, and this form closes
                    ' once the repurchase form has taken over, after the message that moved the focus:
                    ' a click moves it (under Mono) before the clicked box handles its mouse-down.
                    FrmRepurchaseBill.TxtPartyCode.Text = MMID 'Set Member Disount On Repurchase
                    FrmRepurchaseBill.Get_MemberDetail(False)
                    FrmRepurchaseBill.Cursor = Cursors.Default
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                    ' Leaving here skips the CmbState focus below, because this form is closing.
                    Exit Function
                Else
                    Cust_MobNo_AlreadyExists_As_Mem = True
                End If
            End If
            ' Reached when there is no match or the repurchase is declined; billing continues at
            ' the state combo.
            Me.CmbState.Focus()
        End If
    End Function

    Private Sub TxtContactNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContactNo.LostFocus
        ' sender.text is late-bound, so it relies on Option Strict being off.
        Check_MobileNo_Joining(Trim(sender.text))
    End Sub

    Private Sub LblsGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles LblSGSTAmt.MouseHover, LblSGST.MouseHover
        ' Casting sender to Control lets one handler give the caption label and the amount label
        ' the same tooltip.
        ToolTip1.SetToolTip(CType(sender, Windows.Forms.Control), "State Goods And Service Tax/Union Territory Goods And Service Tax")
    End Sub

    Private Sub LblCGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles LblCGSTAmt.MouseHover, LblCGST.MouseHover
        ToolTip1.SetToolTip(CType(sender, Windows.Forms.Control), "Central Goods And Service Tax")
    End Sub

    Private Sub LbliGST_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles LblIGSTAmt.MouseHover, LblIGST.MouseHover
        ToolTip1.SetToolTip(CType(sender, Windows.Forms.Control), "Integrated Goods And Service Tax")
    End Sub

    Private Sub LblTotalTaxAmt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblTotalTaxAmt.MouseHover
        ToolTip1.SetToolTip(CType(sender, Windows.Forms.Control), "Total of Amount & Tax Amount")
    End Sub

    Private Sub CmbTaxType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTaxType.LostFocus
        ' Unlike the DP toggle, this passes False as the second argument, then returns focus to
        ' product entry.
        Reset_Form(True, False)
        TxtProdName.Focus()
    End Sub

    Private Sub ChkBxGenGSTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxGenGSTR.CheckedChanged
        ' sender is late-bound: blue when checked, firebrick when unchecked.
        If sender.Checked = True Then sender.ForeColor = Color.RoyalBlue Else sender.ForeColor = Color.Firebrick
    End Sub

    ''' <summary>
    ''' mret starts True and is only replaced by a successful check, so an exception leaves the
    ''' result True.
    ''' </summary>
    Private Function Check_MinStock() As Boolean
        Dim mret As Boolean = True
        Try
            mret = ItHas_Sufficient_Minimum_StockValue(SoldBy, Val(TxtTotalAmount.Text))
        Catch ex As Exception
        End Try
        Return mret
    End Function

End Class
