Imports BisplSobmSCard

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Authenticate Member Detail's"
    ''' <summary>
    ''' Looks up the party code and fills the member fields from the record. On a New ("N") bill,
    ''' the name stays hidden until the password matches, or the cash box is ticked. With
    ''' Is_PasswordChecking, the typed password is compared with Dist_Passwd, which an earlier
    ''' lookup stored from the record. A match sets Retry_AuthMode and falls through to the lookup.
    ''' A mismatch or a blank jumps to CheckData, which clears the fields. No return value is set.
    ''' </summary>
    Public Function Get_MemberDetail(Optional ByVal Is_PasswordChecking As Boolean = False)
        Dim Arr() As String
        Dim Dist_Name As String
        Dim Retry_AuthMode As Boolean = False

        If Trim(UCase(CmbBillType.SelectedValue)) = "N" And Is_PasswordChecking = True Then 'New Bill
            If Trim(TxtPartyCode.Text) = "" Then
                TxtPartyCode.Focus()
            End If
            ' Both sides must be non-blank. If no earlier lookup has loaded Dist_Passwd, the check
            ' fails and the fields are cleared.
            If Trim(TxtPassword.Text) <> "" And Trim(Dist_Passwd) <> "" Then

                If Trim(TxtPassword.Text) = Trim(Dist_Passwd) Then
                    Retry_AuthMode = True
                Else
                    TxtPartyName.Text = ""
                    TxtPassword.Text = ""
                    TxtPassword.Focus()
                    GoTo CheckData
                End If
            Else
                TxtPartyName.Text = ""
                GoTo CheckData
            End If
        End If

        GroupId_PinPoint = 0
Party:
        Dim Str As String
        Str = TxtPartyCode.Text
        ' The expanded code is written back, so the textbox shows the full ID even when the lookup
        ' then fails.
        Str = Get_FullIDNo(Str)
        TxtPartyCode.Text = Str

        If Trim(Str) <> "" Then
            MemKitId_ = 0
            MemActiveStatus_ = "" '0 In Inactive State, 1 In Active State,  2 In Reactive State
            Dist_Name = Get_MemberName(TxtPartyCode.Text, True, False, "Id Not Found!!!")
            ' The record is semicolon-separated, and only indexes 0 and 5 to 11 are read. A blank
            ' result means the ID was not found.
            Arr = Dist_Name.Split(";")

            If Trim(Dist_Name) <> "" Then
                'Party Found
                Dist_Passwd = Arr(11)

                ' Wallet bills ("K" or "P") skip the password step by acting as if it had already
                ' matched.
                If (Trim(UCase(CmbBillType.SelectedValue)) = "K") Or (Trim(UCase(CmbBillType.SelectedValue)) = "P") Then 'Wallet Bill
                    Retry_AuthMode = True ' Wallet Bill
                End If

                ' This is a New bill with no matched password and no cash. The name stays blank
                ' and the password box opens, so the caller must run this again with
                ' Is_PasswordChecking once the user types it.
                If Trim(UCase(CmbBillType.SelectedValue)) = "N" And Retry_AuthMode = False And ChkBxUseCash.Checked = False Then 'New Bill
                    TxtPartyName.Text = ""
                    TxtPassword.Enabled = True
                    TxtPassword.Focus()
                Else
                    TxtPartyName.Text = Arr(0)
                    TxtMobileNo.Text = Arr(5)
                    MemKitId_ = Arr(6)
                    MemActiveStatus_ = Arr(7) '0 In Inactive State, 1 In Active State,  2 In Reactive State
                    TxtPartyStateCode.Text = Arr(8)
                    TxtFormNo.Text = Arr(9)
                    IsDist_IsPinPoint = Arr(10)

                    ' Only a "Y" flag sets group 6. Any other value keeps the 0 set before the
                    ' lookup.
                    If Trim(UCase(IsDist_IsPinPoint)) = "Y" Then
                        GroupId_PinPoint = 6 'for Pin Point
                    End If
                    IsPreferCustomer = False
                    Call Reset_Form(True, True, True)

                    TxtRemarks.Focus()
                    ' The name is now filled, so CheckData leaves the member fields as they are.
                    GoTo CheckData
                End If
            Else
                TxtPartyCode.Text = ""
                TxtPartyName.Text = ""
                TxtPartyCode.Focus()
            End If
        Else
            ' A blank code leaves every field untouched, and CheckData does not run.
            Exit Function
        End If
' A blank name here means a failed lookup, a wrong password or a pending password. In each case,
' all member-derived fields are reset, and the mobile number is reset to 0.
CheckData:
        'Description clear on wrong entry of Password 
        If TxtPartyName.Text = "" Then
            MemKitId_ = ""
            MemActiveStatus_ = "" '0 In Inactive State, 1 In Active State,  2 In Reactive State
            TxtPartyStateCode.Text = ""
            TxtFormNo.Text = ""
            TxtPassword.Text = ""
            TxtMobileNo.Text = 0 'Default Mobile Number
            IsDist_IsPinPoint = ""
        End If

        ' After a matched password, a blank name means the lookup itself failed. The code and
        ' stored password are cleared, so the next attempt starts from scratch.
        If TxtPartyName.Text = "" And Retry_AuthMode = True Then
            TxtPartyCode.Text = ""
            Dist_Passwd = ""
        End If
    End Function
#End Region

#Region "GEt Card Data"
    Private Sub GetFtype()
     
    End Sub
    ''' <summary>
    ''' Reads a card through TxtSCard, which is hidden and used as a scratch buffer. The field at
    ''' offset 16 (length 3) gives the key, then the fields at 24 and 50 (length 20 each) are
    ''' decrypted with it. Chr(255) padding is stripped from each read.
    ''' </summary>
    Private Sub CardProcess()
        TxtSCard.Visible = False
        SCard.SecurityCode = "YOUR_SCARD_SECURITY_CODE"
        SCard.SecCode = "YOUR_SCARD_SEC_CODE"
        SCard.PinNo = "YOUR_SCARD_PIN"

        SCard.Connect()

        ' A failed PIN check disconnects and stops before any data is read.
        If Not SCard.PinVerify Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
            Exit Sub
        End If
        Dim nam As String
        Dim nam1 As String
        Dim midName As String
        Dim sName As String
        Dim Acheck As String
        Dim res As String

        TxtSCard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")
        nam = TxtSCard.Text
        ' The Chr/Asc round trip sets Key to the read number minus 15. For example, "80" gives
        ' Chr(65), so the key is 65.
        nam = Chr(Val(Trim(nam)) - 15)
        SCard.Key = (Asc(nam))
        nam1 = nam

        TxtSCard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
        midName = Trim(TxtSCard.Text)
        TxtSCard.Text = SCard.DecryptData(Trim(midName))
        midName = TxtSCard.Text

        TxtSCard.Text = Replace(SCard.ReadData(50, 20), Chr(255), "")
        sName = TxtSCard.Text
        TxtSCard.Text = SCard.DecryptData(Trim(sName))
        sName = TxtSCard.Text
        SCard.Disconnect()
        ' The first decrypted field is used to log in. Any reply other than "OK" is shown, and
        ' then the application exits.
        res = MyWs.Login(midName, DsnName, UserName, Passw, Acheck)

        If res <> "OK" Then
            MsgBox(res)
            Application.Exit()
        End If
        TxtPartyCode.Text = sName
    End Sub
    ''' <summary>
    ''' Runs only when IsCall_CheckCardPrcss_ is True and Flag is non-zero. If a card is present,
    ''' its ID and name are read and both fields are locked. In either case, the wallet fields are
    ''' then recalculated.
    ''' </summary>
    Private Sub GetCardData()
        If IsCall_CheckCardPrcss_ = False Or Flag = 0 Then  'Only In Bill Addition
            Exit Sub
        End If

        SCard.SecurityCode = "YOUR_SCARD_SECURITY_CODE"
        SCard.SecCode = "YOUR_SCARD_SEC_CODE"
        SCard.Disconnect()
        MsgBox("Please Insert Card and press Ok", MsgBoxStyle.Information, "Card Insert")
        SCard.Connect()

        TmCard.Enabled = True
        TmCard.Interval = 100

        If SCard.IsCardInserted = True Then
            GetFtype()
            CardProcess()
            TxtPartyName.Text = Get_MemberName(TxtPartyCode.Text, False, False, "Id Not Found!!!")
            TxtPartyName.ReadOnly = True
            TxtPartyCode.ReadOnly = True
        Else
            TxtPartyName.ReadOnly = False
            TxtPartyCode.ReadOnly = False
        End If

        ' A blank or zero balance unticks the wallet box. The wallet amount is the smaller of the
        ' total and the balance. For example, with a balance of 500 and a total of 800, the wallet
        ' amount is 500 and the remainder is 0.
        If TxtWAvailBal.Text = "" Then TxtWAvailBal.Text = 0
        If Val(TxtWAvailBal.Text) = 0 Then ChkBxWallet.Checked = False Else ChkBxWallet.Checked = True
        TxtWRemBal.Text = TxtWAvailBal.Text - Val(TxtWalletAmt.Text)
        If TxtTotalAmount.Text = "" Then TxtTotalAmount.Text = 0
        If CDbl(TxtTotalAmount.Text) > CDbl(TxtWAvailBal.Text) Then TxtWRemBal.Text = 0

        If TxtNetPayable.Text = "" Then TxtNetPayable.Text = 0
        If CDbl(TxtTotalAmount.Text) <= CDbl(TxtWAvailBal.Text) Then
            TxtWalletAmt.Text = Val(TxtTotalAmount.Text)
        Else : TxtWalletAmt.Text = Val(TxtWAvailBal.Text)
        End If

        If CDbl(TxtWRemBal.Text) < 0 Then TxtWRemBal.Text = 0

        ' With no card present, the reader is connected again so it is ready for a later card.
        If SCard.IsCardInserted = False Then
            SCard.SecurityCode = "YOUR_SCARD_SECURITY_CODE"
            SCard.SecCode = "YOUR_SCARD_SEC_CODE"
            SCard.Connect()
        End If
    End Sub
#End Region

#Region "Form Buttons "
    Private Sub BtnHoldBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHoldBill.Click

    End Sub
#End Region


#Region "Recieved Amount "
    Private Sub TxtRecvAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRecvAmt.TextChanged
        If Val(TxtRecvAmt.Text) > Val(TxtNetPayable.Text) Then
            ' Change is rounded to 2 places. For example, 1000 received against 845.5 payable
            ' gives 154.5. Underpaying shows 0.
            LblRetToCust.Text = Math.Round(Val(TxtRecvAmt.Text) - Val(TxtNetPayable.Text), 2)
        Else : LblRetToCust.Text = 0
        End If
    End Sub
#End Region

#Region "CmbCard "
    Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
        ' Enter acts as Tab, moving focus to the next control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' When Flag is 1, the chosen card code is copied to the card checkbox. Tag holds the label,
    ''' AccessibleName the code, and Text shows the code in its caption. Codes other than "CC" or
    ''' "DB" keep the earlier Tag.
    ''' </summary>
    Private Sub CmbCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        If Flag = 1 Then
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            ElseIf Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                ChkBxDrCrCard.Tag = "Dr. Card"
            End If

            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" + Trim(UCase(CmbCard.SelectedValue)) + ")"
        End If
    End Sub

    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        If Flag = 1 Then
            ' The tooltip shows the current selection's text when Flag is 1.
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub
#End Region

#Region "Check Box Bank "

    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ' The tooltip repeats the checkbox caption, so long captions can be read in full.
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub
#End Region

End Class
