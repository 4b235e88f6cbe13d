' Runs the payment-mode panel of the discount bill form, where each non-cash mode checkbox enables
' or clears its own inputs and whatever those modes leave unpaid becomes the cash amount. All
' seven checkboxes send their CheckedChanged and Click events to Set_PayModeEnaDisability. That
' method maps the sender's Tag to a short mode code, updates that mode's fields, then recomputes
' the total paid and the cash balance. Voucher and wallet stay checked only when their balance
' lookup for the form number succeeds. Generate_PayModeString reads the same checkboxes and
' amounts and fills the shared fields PaymentDetail_Str, PayMode_Str and PayMode_Prefix, which
' callers read after calling it.
Imports System
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.IO.StringReader
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Function Set_PayModeEnaDisability...Set PayModes Controls Enable or Disable"

    ''' <summary>
    ''' Obj is the checkbox that raised the event, and its Tag text picks the mode, compared in
    ''' lower case. If a Tag matches none of the listed texts, MendTag stays empty and no mode block
    ''' runs, but the totals at the end are still recomputed.
    ''' </summary>
    Private Sub Set_PayModeEnaDisability(ByVal Obj As Object)
        Dim MendTag As String = "", EnaDis As Boolean = False, PayAmt As Double = 0

        ' The cash discount percentage goes back to 0 on every payment-mode toggle.
        TxtCashDiscPer.Text = 0

        If LCase(Obj.Tag) = "bank deposit" Then
            MendTag = "BD"
        ElseIf LCase(Obj.Tag) = "cheque" Then
            MendTag = "CQ"
        ElseIf LCase(Obj.Tag) = "dd" Then
            MendTag = "DD"
        ElseIf LCase(Obj.Tag) = "cr. card" Or LCase(Obj.Tag) = "dr. card" Then
            MendTag = "CD"
        ElseIf LCase(Obj.Tag) = "voucher" Then
            MendTag = "VR"
        ElseIf LCase(Obj.Tag) = "wallet" Then
            MendTag = "WL"
        ElseIf LCase(Obj.Tag) = "credit" Then
            MendTag = "CR"
        End If

        If Trim(UCase(MendTag)) = "BD" Then
            EnaDis = ChkBxBank.Checked
            TxtBankAmt.Enabled = EnaDis
            CmbBank.Enabled = EnaDis : TxtAcNo.Enabled = EnaDis : TxtIFSCCode.Enabled = EnaDis
            ' Unchecking puts the text "0" into the amount, account number and IFSC boxes rather
            ' than leaving them blank.
            If ChkBxBank.Checked = True Then TxtBankAmt.SelectAll() : TxtBankAmt.Focus() Else TxtBankAmt.Text = 0 : TxtAcNo.Text = 0 : TxtIFSCCode.Text = 0
        End If

        If Trim(UCase(MendTag)) = "CQ" Then
            EnaDis = ChkBxChq.Checked
            TxtChqAmt.Enabled = EnaDis : TxtChqNo.Enabled = EnaDis : DTPChq.Enabled = EnaDis : CmbChqBank.Enabled = EnaDis
            ' Unchecking resets the cheque date to the server date, passed through a formatted
            ' date string.
            If ChkBxChq.Checked = True Then TxtChqAmt.SelectAll() : TxtChqAmt.Focus() Else TxtChqAmt.Text = 0 : TxtChqNo.Text = 0 : DTPChq.Value = Format(ServerDate, "dd-MMM-yyyy")
        End If

        If Trim(UCase(MendTag)) = "DD" Then
            EnaDis = ChkBxDD.Checked
            TxtDDAmt.Enabled = EnaDis : TxtDDNo.Enabled = EnaDis : DTPDD.Enabled = EnaDis : CmbDDBank.Enabled = EnaDis
            If ChkBxDD.Checked = True Then TxtDDAmt.SelectAll() : TxtDDAmt.Focus() Else TxtDDAmt.Text = 0 : TxtDDNo.Text = 0 : DTPDD.Value = Format(ServerDate, "dd-MMM-yyyy")
        End If

        If Trim(UCase(MendTag)) = "CD" Then
            EnaDis = ChkBxDrCrCard.Checked
            TxtCrDrAmt.Enabled = EnaDis : TxtDrCrCardNo.Enabled = EnaDis : CmbCard.Enabled = EnaDis
            If ChkBxDrCrCard.Checked = True Then TxtCrDrAmt.SelectAll() : TxtCrDrAmt.Focus() Else TxtCrDrAmt.Text = 0 : TxtDrCrCardNo.Text = 0
        End If

        If Trim(UCase(MendTag)) = "VR" Then
            EnaDis = ChkBxVoucher.Checked
            TxtVoucherAmt.Enabled = EnaDis
            TxtVTtlDisc.Enabled = EnaDis : TxtVUsedDisc.Enabled = EnaDis : TxtVRemDisc.Enabled = EnaDis
            ' AndAlso means the voucher balance lookup only runs while the box is checked. A False
            ' result sends control to the Else branch.
            If ChkBxVoucher.Checked = True AndAlso Get_VoucherBalance(Val(TxtFormNo.Text)) <> False Then
                TxtVoucherAmt.SelectAll() : TxtVoucherAmt.Focus()
            Else
                ' Setting Checked to False raises CheckedChanged again, so this method runs a
                ' second time. On that pass the box is unchecked, so only the clearing branch
                ' runs.
                ChkBxVoucher.Checked = False
                TxtVoucherAmt.Text = 0 : TxtVTtlDisc.Text = 0 : TxtVUsedDisc.Text = 0 : TxtVRemDisc.Text = 0
            End If
        End If

        If Trim(UCase(MendTag)) = "WL" Then
            EnaDis = ChkBxWallet.Checked
            TxtWalletAmt.Enabled = EnaDis
            ' A wallet balance of 0 for the form number is treated like a failed lookup, and the
            ' wallet box is unchecked.
            If ChkBxWallet.Checked = True AndAlso Get_WalletBalance(Val(TxtFormNo.Text)) <> 0 Then
                TxtWalletAmt.SelectAll() : TxtWalletAmt.Focus()
            Else
                ChkBxWallet.Checked = False
                ' The available and remaining wallet balance boxes are also cleared, not just the
                ' amount.
                TxtWalletAmt.Text = 0 : TxtWAvailBal.Text = 0 : TxtWRemBal.Text = 0
            End If
        End If

        If Trim(UCase(MendTag)) = "CR" Then
            EnaDis = ChkBxCredit.Checked
            TxtCreditAmt.Enabled = EnaDis
            If ChkBxCredit.Checked = True Then TxtCreditAmt.SelectAll() : TxtCreditAmt.Focus() Else TxtCreditAmt.Text = 0
        End If

        ' Val turns empty or non-numeric text into 0, so cleared or blank modes add nothing. For
        ' example, a total of 1000 with cheque 300 and card 200 gives LblTotalPay 500 and
        ' TxtCashAmt 500. Non-cash amounts above the total make the cash amount negative.
        PayAmt = Val(TxtBankAmt.Text) + Val(TxtChqAmt.Text) + Val(TxtDDAmt.Text) + Val(TxtCrDrAmt.Text) + _
                  Val(TxtVoucherAmt.Text) + Val(TxtWalletAmt.Text) + Val(TxtCreditAmt.Text)
        LblTotalPay.Text = Val(PayAmt)
        TxtCashAmt.Text = Val(TxtTotalAmount.Text) - Val(PayAmt)
    End Sub

    ''' <summary>
    ''' One handler serves both the CheckedChanged and Click events of all seven payment checkboxes.
    ''' </summary>
    Private Sub ChkBxBank_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ChkBxBank.CheckedChanged, ChkBxChq.CheckedChanged, ChkBxDD.CheckedChanged, ChkBxDrCrCard.CheckedChanged _
        , ChkBxVoucher.CheckedChanged, ChkBxWallet.CheckedChanged, ChkBxCredit.CheckedChanged _
        , ChkBxBank.Click, ChkBxChq.Click, ChkBxDD.Click, ChkBxDrCrCard.Click, ChkBxVoucher.Click, ChkBxWallet.Click, ChkBxCredit.Click
        Call Set_PayModeEnaDisability(sender)
    End Sub

#End Region

#Region "Function Generate_PayModeString...Generate PayModes String"

    ''' <summary>
    ''' Builds three parallel lists in a fixed order: bank, cheque, DD, card, voucher, wallet,
    ''' credit, then cash. A mode is listed only when its box is checked and its amount is above 0.
    ''' The function assigns no return value; its results are the three shared fields.
    ''' </summary>
    Private Function Generate_PayModeString() As String
        ' The three fields are cleared first so that repeated calls do not append to an earlier
        ' result.
        PaymentDetail_Str = "" : PayMode_Str = "" : PayMode_Prefix = ""
        ' Bank comes first, so it never needs a leading separator.
        If ChkBxBank.Checked = True And Val(TxtBankAmt.Text) > 0 Then PaymentDetail_Str = ChkBxBank.Tag & ":" & Val(TxtBankAmt.Text) : PayMode_Str = ChkBxBank.Text : PayMode_Prefix = ChkBxBank.AccessibleName
        If ChkBxChq.Checked = True And Val(TxtChqAmt.Text) > 0 Then
            ' A separator is added only when an earlier mode has already written something. The
            ' detail list uses ", " and the other two lists use ",".
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxChq.Text : PayMode_Prefix = PayMode_Prefix & ChkBxChq.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxChq.Tag & ":" & Val(TxtChqAmt.Text)
        End If
        If ChkBxDD.Checked = True And Val(TxtDDAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDD.Text : PayMode_Prefix = PayMode_Prefix & ChkBxDD.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDD.Tag & ":" & Val(TxtDDAmt.Text)
        End If
        If ChkBxDrCrCard.Checked = True And Val(TxtCrDrAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxDrCrCard.Text : PayMode_Prefix = PayMode_Prefix & ChkBxDrCrCard.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxDrCrCard.Tag & ":" & Val(TxtCrDrAmt.Text)
        End If
        If ChkBxVoucher.Checked = True And Val(TxtVoucherAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxVoucher.Text : PayMode_Prefix = PayMode_Prefix & ChkBxVoucher.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxVoucher.Tag & ":" & Val(TxtVoucherAmt.Text)
        End If
        If ChkBxWallet.Checked = True And Val(TxtWalletAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxWallet.Text : PayMode_Prefix = PayMode_Prefix & ChkBxWallet.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxWallet.Tag & ":" & Val(TxtWalletAmt.Text)
        End If
        If ChkBxCredit.Checked = True And Val(TxtCreditAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            PayMode_Str = PayMode_Str & ChkBxCredit.Text : PayMode_Prefix = PayMode_Prefix & ChkBxCredit.AccessibleName
            PaymentDetail_Str = PaymentDetail_Str & ChkBxCredit.Tag & ":" & Val(TxtCreditAmt.Text)
        End If
        ' Cash has no checkbox and is listed whenever TxtCashAmt is above 0. A zero or negative
        ' cash balance is left out.
        If Val(TxtCashAmt.Text) > 0 Then
            If PaymentDetail_Str <> "" Then PaymentDetail_Str = PaymentDetail_Str & ", "
            If PayMode_Str <> "" Then PayMode_Str = PayMode_Str & ","
            If PayMode_Prefix <> "" Then PayMode_Prefix = PayMode_Prefix & ","
            ' For example, cheque 300 with cash 700 gives PayMode_Str as the cheque box Text
            ' followed by ",Cash" and PayMode_Prefix as its AccessibleName followed by ",C".
            ' PaymentDetail_Str becomes the cheque box Tag followed by ":300, Cash:700".
            PayMode_Str = PayMode_Str & "Cash" : PayMode_Prefix = PayMode_Prefix & "C"
            PaymentDetail_Str = PaymentDetail_Str & "Cash:" & Val(TxtCashAmt.Text)
        End If
    End Function

#End Region


End Class
