' Enables or disables the input group of a payment mode on the party bill form when that mode's
' checkbox changes, then recomputes how much of the bill is left for cash. One shared handler
' passes the checkbox to a routine that maps its Tag text to a short mode code and switches that
' mode's fields on or off. When a mode is checked, the routine focuses its amount box; when it is
' unchecked, it zeroes the fields. The wallet mode also loads the party's wallet balance for the
' selected product type and unchecks itself when that balance is zero. After any toggle, all
' non-cash amounts are summed and the rest of the bill total goes into the cash box.
Imports System.data.oledb
Imports System.io.path
Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region " Set Enable_Disable Property "

    ''' <summary>
    ''' Obj is read late-bound through its Tag, which is compared in lower case. A tag that matches
    ''' no mode leaves vPayMode empty, so no field group changes, but the totals at the end are
    ''' still recalculated.
    ''' </summary>
    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)

        Dim vChk As Boolean = False
        Dim vPayMode As String = ""
        Dim vTtlPayAmt As Double = 0

        ' The cash discount percentage is reset to 0 on every payment-mode toggle, whatever mode
        ' was changed.
        Me.TxtCashDiscPer.Text = 0

        If LCase(Obj.Tag) = "bank deposit" Then
            vPayMode = "BD"
        ElseIf LCase(Obj.Tag) = "cheque" Then
            vPayMode = "CQ"
        ElseIf LCase(Obj.Tag) = "dd" Then
            vPayMode = "DD"
        ElseIf LCase(Obj.Tag) = "cr. card" Or LCase(Obj.Tag) = "dr. card" Then
            vPayMode = "CD"
        ElseIf LCase(Obj.Tag) = "voucher" Then
            vPayMode = "VR"
        ElseIf LCase(Obj.Tag) = "wallet" Then
            vPayMode = "WL"
        ElseIf LCase(Obj.Tag) = "credit" Then
            vPayMode = "CR"
        End If

        If Trim(UCase(vPayMode)) = "BD" Then
            vChk = Me.ChkBxBank.Checked
            Me.TxtBankAmt.Enabled = vChk
            Me.CmbBank.Enabled = vChk
            Me.TxtAcNo.Enabled = vChk
            Me.TxtIFSCCode.Enabled = vChk
            If Me.ChkBxBank.Checked = True Then
                Me.TxtBankAmt.SelectAll()
                Me.TxtBankAmt.Focus()
            Else
                ' Zeroing the amount on uncheck keeps an unticked mode out of the total summed at
                ' the end of the routine.
                Me.TxtBankAmt.Text = 0
                Me.TxtAcNo.Text = 0
                Me.TxtIFSCCode.Text = 0
            End If
        End If

        If Trim(UCase(vPayMode)) = "CQ" Then
            vChk = Me.ChkBxChq.Checked
            Me.TxtChqAmt.Enabled = vChk
            Me.TxtChqNo.Enabled = vChk
            Me.DTPChq.Enabled = vChk
            Me.CmbChqBank.Enabled = vChk
            If Me.ChkBxChq.Checked = True Then
                Me.TxtChqAmt.SelectAll()
                Me.TxtChqAmt.Focus()
            Else
                Me.TxtChqAmt.Text = 0
                Me.TxtChqNo.Text = 0
                ' When cheque is unticked, its date goes back to the server date shown as
                ' day-month-year text.
                Me.DTPChq.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
            End If
        End If

        If Trim(UCase(vPayMode)) = "DD" Then
            vChk = Me.ChkBxDD.Checked
            Me.TxtDDAmt.Enabled = vChk
            Me.TxtDDNo.Enabled = vChk
            Me.DTPDD.Enabled = vChk
            Me.CmbDDBank.Enabled = vChk
            If Me.ChkBxDD.Checked = True Then
                Me.TxtDDAmt.SelectAll()
                Me.TxtDDAmt.Focus()
            Else
                Me.TxtDDAmt.Text = 0
                Me.TxtDDNo.Text = 0
                Me.DTPDD.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
            End If
        End If

        If Trim(UCase(vPayMode)) = "CD" Then
            vChk = Me.ChkBxDrCrCard.Checked
            Me.TxtCrDrAmt.Enabled = vChk
            Me.TxtDrCrCardNo.Enabled = vChk
            Me.CmbCard.Enabled = vChk
            If Me.ChkBxDrCrCard.Checked = True Then
                Me.TxtCrDrAmt.SelectAll()
                Me.TxtCrDrAmt.Focus()
            Else
                Me.TxtCrDrAmt.Text = 0
                Me.TxtDrCrCardNo.Text = 0
            End If
        End If

        If Trim(UCase(vPayMode)) = "VR" Then
            vChk = Me.ChkBxVoucher.Checked
            Me.TxtVoucherAmt.Enabled = vChk
            Me.TxtVTtlDisc.Enabled = vChk
            Me.TxtVUsedDisc.Enabled = vChk
            Me.TxtVRemDisc.Enabled = vChk
            If Me.ChkBxVoucher.Checked = True Then
                Me.TxtVoucherAmt.SelectAll()
                Me.TxtVoucherAmt.Focus()
            Else
                Me.TxtVoucherAmt.Text = 0
                Me.TxtVTtlDisc.Text = 0
                Me.TxtVUsedDisc.Text = 0
                Me.TxtVRemDisc.Text = 0
            End If
        End If

        If Trim(UCase(vPayMode)) = "WL" Then
            vChk = Me.ChkBxWallet.Checked
            Me.TxtWalletAmt.Enabled = vChk
            If Me.ChkBxWallet.Checked = True Then
                Dim vProductType As String = "A"
                ' The product type defaults to "A" when the combo is empty or has no text;
                ' otherwise its selected value is used for the balance lookup.
                If CmbProductType.Items.Count > 0 And CmbProductType.Text <> "" Then
                    vProductType = Trim(CStr(CmbProductType.SelectedValue))
                End If
                Me.TxtWAvailBal.Text = Call_Get_PartyWalletBalance(Trim(vProductType))
                ' Val gives 0 for a zero or non-numeric balance. In that case the wallet is
                ' unchecked here, which raises CheckedChanged and runs this routine again through
                ' its unchecked branch.
                If Val(Me.TxtWAvailBal.Text) <> 0 Then
                    Me.TxtWalletAmt.SelectAll()
                    Me.TxtWalletAmt.Focus()
                Else
                    Me.ChkBxWallet.Checked = False
                    Me.TxtWalletAmt.Text = 0
                    Me.TxtWAvailBal.Text = 0
                    Me.TxtWRemBal.Text = 0
                End If
            Else
                Me.ChkBxWallet.Checked = False
                Me.TxtWalletAmt.Text = 0
                Me.TxtWAvailBal.Text = 0
                Me.TxtWRemBal.Text = 0
            End If
        End If

        If Trim(UCase(vPayMode)) = "CR" Then
            vChk = Me.ChkBxCredit.Checked
            Me.TxtCreditAmt.Enabled = vChk
            If Me.ChkBxCredit.Checked = True Then
                Me.TxtCreditAmt.SelectAll()
                Me.TxtCreditAmt.Focus()
            Else
                Me.TxtCreditAmt.Text = 0
            End If
        End If

        ' Val turns empty or non-numeric text into 0, so a blank field adds nothing to the total.
        vTtlPayAmt = Val(Me.TxtBankAmt.Text) + Val(Me.TxtChqAmt.Text) + Val(Me.TxtDDAmt.Text) + Val(Me.TxtCrDrAmt.Text) + Val(Me.TxtVoucherAmt.Text) + Val(Me.TxtWalletAmt.Text) + Val(Me.TxtCreditAmt.Text)

        Me.LblTotalPay.Text = Val(vTtlPayAmt)
        ' Example: a total of 1000 with bank 300 and card 200 gives LblTotalPay 500 and cash 500.
        ' If the modes add up to more than the total, cash becomes negative.
        Me.TxtCashAmt.Text = Val(Me.TxtTotalAmount.Text) - Val(vTtlPayAmt)

    End Sub

#End Region
    ''' <summary>
    ''' Each mode's Click and CheckedChanged events both call the routine with the checkbox as
    ''' sender. Because the routine reads the current checked state each time, it can run once for
    ''' each event raised.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBxDrCrCard.Click, ChkBxDrCrCard.CheckedChanged, ChkBxCredit.Click, ChkBxCredit.CheckedChanged, ChkBxDD.Click, ChkBxDD.CheckedChanged, ChkBxChq.Click, ChkBxChq.CheckedChanged, ChkBxBank.Click, ChkBxBank.CheckedChanged, ChkBxWallet.Click, ChkBxWallet.CheckedChanged, ChkBxVoucher.Click, ChkBxVoucher.CheckedChanged
        Set_PayModeEnaDisability(sender)
    End Sub
End Class
