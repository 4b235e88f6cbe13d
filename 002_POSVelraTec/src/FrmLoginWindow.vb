Imports System.Data.OleDb
Imports System.Data.SqlClient
''' <summary>
''' Runs the login screen for the inventory application. On load it calls a fixed chain of setup
''' routines, then compares DB_Version with the version built into the form. If they differ, login
''' is locked and a blinking prompt and a download link appear. The login button, or Enter in the
''' password box, calls Is_AuthorizedUser. That method checks the user row and password, then loads
''' the user's branch ledger row into many shared globals (LoginUserNm, SoldBy_*, Comp* and the
''' login flags) that the rest of the program reads. Only then does it hide this form and show
''' FrmMDINew.
''' </summary>
Public Class FrmLoginWindow

    ''' <summary>
    ''' Stored password of the user row last found; it is cleared whenever a login attempt fails.
    ''' </summary>
    Dim LoginPassword As String
    Dim UserLoginStatus As String

    ''' <summary>
    ''' Escape asks for confirmation. Yes closes the form, exits the application and then kills the
    ''' process, so nothing stays running. No returns focus to the user name box.
    ''' </summary>
    Private Sub FrmLoginWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Are you sure.", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                Me.Close()
                Application.Exit()
                Process.GetCurrentProcess.Kill()
            Else
                TxtUserName.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The method first puts the form back into the unlocked state and only then locks it again if
    ''' the versions differ, so a repeat call after the versions match re-enables login. It is
    ''' declared as a Function but sets no return value, and its callers here ignore the result.
    ''' </summary>
    Public Function Check_Latest_Version()
        ' The label's Tag holds the prefix text, and the built-in version string is appended to
        ' it.
        Me.lblVersion.Text = Me.lblVersion.Tag & "v25.01.001"
        TmrShowUpdateMsg.Stop()
        LblMsg.Visible = False
        TxtUserName.Enabled = True
        TxtPassword.Enabled = True
        BtnLogin.Enabled = True
        TmrShowUpdateMsg.Stop()
        LblDownload.Visible = False
        ' This is an exact string comparison, so any difference in DB_Version counts as a changed
        ' version. For example, "v25.01.002" disables the user name, password and login button,
        ' shows LblDownload and starts the blink timer.
        If DB_Version <> "v25.01.001" Then
            MsgBox("Software has been changed..." & vbNewLine & "Please click on download button for New Version." & vbNewLine & "    :::::  New Version: " & DB_Version & "  :::::", MsgBoxStyle.Information, "Software Changed!!!")
            TmrShowUpdateMsg.Start()
            LblMsg.Visible = False
            TxtUserName.Enabled = False
            TxtPassword.Enabled = False
            BtnLogin.Enabled = False
            LblDownload.Visible = True
            TmrShowUpdateMsg.Start()
        End If
    End Function

    ''' <summary>
    ''' The setup steps run in this order, and Check_Latest_Version reads DB_Version after
    ''' Get_DBVersion has run. If any step throws, the steps after it are skipped and the login
    ''' controls are disabled, so the form stays open but cannot be used.
    ''' </summary>
    Private Sub Call_FormLoadFunctions()
        Try
            Call Get_DSNInfo()
            Call Set_GroupData()

            Call Get_DBVersion()
            Call Get_ServerDate()
            Call Get_CompanyDetail()

            Call Get_IPAddress()
            Call Check_Latest_Version()

            ' For example, a _MenuTitle of "SHOP" gives the heading "SHOP INVENTORY".
            Me.LblCompName.Text = _MenuTitle & " INVENTORY"
            Me.TxtUserName.Focus()
        Catch ex As Exception
            TxtUserName.Enabled = False
            TxtPassword.Enabled = False
            BtnLogin.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FrmLoginWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Call_FormLoadFunctions()
    End Sub

    ''' <summary>
    ''' Checks in two stages, first the user row and password, then the branch ledger row. It
    ''' returns True only when both pass. Every failure shows a message and returns False. AllowSTN_
    ''' is reset first and is only given the ledger's value on a successful login.
    ''' </summary>
    Private Function Is_AuthorizedUser() As Boolean
        Dim ds1 As New DataSet, Str, StrCondtn, LoginStatus, _IsAllowStockist As String
        AllowSTN_ = "N"
        Try

            ' The cleaned, trimmed name is written back into the text box, so the later name
            ' comparison uses the same text that was sent to the query.
            TxtUserName.Text = Replace_SpclCharacters(Trim(TxtUserName.Text))
            ' Only active users are matched, joined to their group. Single quotes are doubled, so
            ' a name such as O'Neil stays inside the SQL literal.
            Str = "Select a.*,b.Prefix,b.GroupName,b.MngStkKitWs From " & Trim("Inv_M_UserMaster") & " as a, M_GroupMaster as b Where a.GroupID =b.GroupID AND a.ActiveStatus='Y' And a.UserName='" & Replace(TxtUserName.Text, "'", "''") & "'"
            If ds1.Tables.Contains("M_UserMaster") = True Then ds1.Tables("M_UserMaster").Clear()
            ' The rows land in the ds1 table "M_UserMaster", which the lines below read.
            MyWs.RetrData(ds1, "M_UserMaster", Str, DsnName, UserName, Passw)

            If ds1.Tables("M_UserMaster").Rows.Count = 0 Then
' This label is also the target of the GoTo jumps below. A name mismatch or a missing ledger row
' therefore gives the same message and clears the same login globals.
InvalidUser:
                MsgBox("Invalid User Name.", MsgBoxStyle.Critical, "Check!!!")
                LoginUserNm = ""
                LoginPassword = ""
                LoginGroupId = 0
                UserId = 0
                TxtUserName.SelectAll()
                TxtUserName.Focus()
                Return False
            Else
                ' Only the first returned row is used.
                It_HasAdminRights = False
                If ds1.Tables("M_UserMaster").Rows(0).Item("IsAdmin") = "Y" Then It_HasAdminRights = True
                SoldBy = ds1.Tables("M_UserMaster").Rows(0).Item("BranchCode")
                LoginUserNm = ds1.Tables("M_UserMaster").Rows(0).Item("UserName")
                LoginPassword = ds1.Tables("M_UserMaster").Rows(0).Item("Passw")
                LoginGroupId = ds1.Tables("M_UserMaster").Rows(0).Item("GroupId")
                LoginGroupPrefix = ds1.Tables("M_UserMaster").Rows(0).Item("Prefix")
                UserId = ds1.Tables("M_UserMaster").Rows(0).Item("UserId")
                LoginPasswd = LoginPassword
                ' When the UserId column is 0, the UId column is used instead.
                If Val(UserId) = 0 Then UserId = ds1.Tables("M_UserMaster").Rows(0).Item("UId")
                SoldByIsHO = False
                ' Only the branch code "WR" marks a head office login.
                If SoldBy = "WR" Then
                    SoldByIsHO = True
                End If
                ' This is a ready-made SQL filter for other queries. For example, SoldBy "B01"
                ' gives " And PartyCode='B01'".
                SoldByPartyCond = " And PartyCode='" & Trim(SoldBy) & "'"
                LoginStatus = ds1.Tables("M_UserMaster").Rows(0).Item("LoginStatus")
                ' The password is cleaned the same way as the name before both sides are trimmed
                ' and compared.
                TxtPassword.Text = Replace_SpclCharacters(Trim(TxtPassword.Text))

                If Trim(LoginPassword) = Trim(TxtPassword.Text) Then
                    ' A row returned by the query is still refused when its stored name differs
                    ' from the typed name under this form's string comparison.
                    If Trim(LoginUserNm) <> Trim(TxtUserName.Text) Then
                        GoTo InvalidUser
                    End If
                    Dim sql2 As String, tmpstr As String
                    ' The first assignment is always replaced. WebStateId comes from the state
                    ' table and is 0 when no state row joins.
                    tmpstr = ",a.StateCode as WebStateId"
                    If True Then
                        tmpstr = ",IsNull(b.WebStateId,0) as WebStateId"
                    End If
                    SoldBy_AllowVoucherNCouponDiscPayMode = "N"
                    ' This fetches the branch ledger row for SoldBy. The LEFT JOINs keep the row
                    ' when no state or paymode row exists, but the c.InvLogin='Y' test still needs
                    ' a group row. A null or zero Voucher becomes 'N'.
                    Str = "Select " & "*" & tmpstr & ",IsNull(StateName,'') as StateName,c.GroupName,c.MngStkKitWs,c.CommissionToParent,c.BillToChildPartyOnly," & _
                        "CASE WHEN IsNull(Voucher,0)=0 THEN 'N' ELSE 'Y' " & _
                        "END As AllowVoucherNCouponDiscPayMode " & _
                        "FROM M_LedgerMaster as a LEFT JOIN M_StateDivMaster as b ON a.StateCode=b.StateCode " & _
                        "LEFT JOIN M_GroupMaster as c ON a.GroupId=c.GroupId " & _
                        "LEFT JOIN M_PartyWisePaymodeRights d ON a.PartyCode=d.PartyCode " & _
                        "Where a.ActiveStatus='Y' AND c.InvLogin='Y' And a.PartyCode='" & Trim(SoldBy) & "'"
                    If ds1.Tables.Contains("M_LedgerMaster") = True Then ds1.Tables("M_LedgerMaster").Clear()
                    MyWs.RetrData(ds1, "M_LedgerMaster", Str, DsnName, UserName, Passw)
                    If ds1.Tables("M_LedgerMaster").Rows.Count = 0 Then
                        GoTo InvalidUser
                    Else
                        ' This flag, like BillToChildPartyOnly below, is only ever set to True
                        ' here and never cleared.
                        Dim _MngSepratedKitPrt As String = "N"
                        _MngSepratedKitPrt = ds1.Tables("M_LedgerMaster").Rows(0).Item("MngStkKitWs")
                        _MngSepratedKitPrt = Trim(UCase(_MngSepratedKitPrt))
                        If _MngSepratedKitPrt = "Y" Then
                            MNGSeparate_Stock_K_P = True
                        End If

                        If Trim(UCase(ds1.Tables("M_LedgerMaster").Rows(0).Item("BillToChildPartyOnly"))) = "Y" Then
                            BillToChildPartyOnly = True
                        End If


                        SoldBy_Name = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
                        SoldBy_UserDefnCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("UserPartyCode")
                        SoldBy_PGroupID = ds1.Tables("M_LedgerMaster").Rows(0).Item("PGroupID")
                        SoldBy_ParentPartyCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("ParentPartyCode")
                        SoldBy_Add = ds1.Tables("M_LedgerMaster").Rows(0).Item("Address1")
                        SoldBy_Add2 = ds1.Tables("M_LedgerMaster").Rows(0).Item("Address2")
                        SoldBy_TINNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("TINNo")
                        SoldBy_CSTNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("CSTNo")
                        SoldBy_PANNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("PANNo")
                        SoldBy_CINNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("NewFld1")
                        SoldBy_CityCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("CityCode")
                        SoldBy_CityName = ds1.Tables("M_LedgerMaster").Rows(0).Item("CityName")
                        SoldBy_PinCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("PinCode")
                        SoldBy_StateName = ds1.Tables("M_LedgerMaster").Rows(0).Item("StateName")
                        SoldBy_IDNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyIdNo")
                        SoldBy_OwnIDNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyOwnIdNo")
                        SoldBy_FormNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyFormNo")
                        SoldBy_OwnFormNo = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyOwnFormNo")

                        ' For example, CityName "Town" and PinCode "100001" give "Town - 100001".
                        ' The full address adds " (StateName)" only when a state name is present.
                        SoldBy_CityPinCode = SoldBy_CityName & " - " & SoldBy_PinCode
                        If Trim(SoldBy_StateName) = "" Then
                            SoldBy_FullAdd = SoldBy_Add & ", City: " & SoldBy_CityName & " - " & SoldBy_PinCode
                        Else
                            SoldBy_FullAdd = SoldBy_Add & ", City: " & SoldBy_CityName & " - " & SoldBy_PinCode & " (" & SoldBy_StateName & ")"
                        End If
                        ' The company name and address used elsewhere are replaced by the branch's
                        ' own.
                        If True Then
                            CompName = SoldBy_Name
                            CompAdd = SoldBy_FullAdd
                        End If
                        Dim _CommssnRecvdOnsale As Double = 0
                        ' A commission such as 2.5 turns the flag on with that percentage. Zero,
                        ' blank or negative values turn it off.
                        _CommssnRecvdOnsale = Val(ds1.Tables("M_LedgerMaster").Rows(0).Item("CommissionToParent"))
                        If Val(_CommssnRecvdOnsale) > 0 Then
                            Commssn_RecvdOnSale = True
                            Commssn_RecvdOnSalePer = Val(_CommssnRecvdOnsale)
                        Else
                            Commssn_RecvdOnSale = False
                            Commssn_RecvdOnSalePer = 0
                        End If
                        ' This overwrites the group ID taken from the user row with the ledger's
                        ' group.
                        LoginGroupId = ds1.Tables("M_LedgerMaster").Rows(0).Item("GroupId")

                        AllowSTN_ = ds1.Tables("M_LedgerMaster").Rows(0).Item("AllowSTN")
                        SoldByStateCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("StateCode")
                        SoldByWebStateId = ds1.Tables("M_LedgerMaster").Rows(0).Item("WebStateId")
                        Grp_Allow_BillType = ds1.Tables("M_LedgerMaster").Rows(0).Item("AllowBillType")

                        SoldBy_GSTIN = ds1.Tables("M_LedgerMaster").Rows(0).Item("GSTIN")
                        SoldBy_RegType = ds1.Tables("M_LedgerMaster").Rows(0).Item("GSTRegType")
                        ' Registration type "R" allows invoice type "V". Any other value,
                        ' including blank, gives "S".
                        If SoldBy_RegType = "R" Then
                            SoldBy_Allow_InvoiceType = "V"
                        Else
                            SoldBy_Allow_InvoiceType = "S"
                        End If
                        SoldBy_MailId = ds1.Tables("M_LedgerMaster").Rows(0).Item("E_MailAdd")
                        SoldBy_GSTINPartyCode = ds1.Tables("M_LedgerMaster").Rows(0).Item("GSTINPartyCode")
                        ' When the GSTIN party is the branch itself, its name is reused. When it
                        ' is blank, SoldBy_GSTINPartyName keeps its previous value. Otherwise the
                        ' name is looked up by party code.
                        If Trim(SoldBy_GSTINPartyCode) = Trim(SoldBy) Then
                            SoldBy_GSTINPartyName = SoldBy_Name
                        Else
                            If Trim(SoldBy_GSTINPartyCode) = "" Then
                            Else
                                SoldBy_GSTINPartyName = Get_SingleValue("Select PartyName From M_LedgerMaster WHERE PartyCode='" & Trim(SoldBy_GSTINPartyCode) & "'", "M_LedgerMaster", "PartyName", False)

                            End If
                        End If
                        SoldBy_POSBillHeader = ds1.Tables("M_LedgerMaster").Rows(0).Item("POSBillHeader")

                        Call GetMacAddress()

                        ' Each group is checked on its own, and these flags are only set here,
                        ' never reset.
                        If LoginGroupId = GrpId_MotherDepot Then
                            IsMotherDepotLogin = True
                        End If
                        If LoginGroupId = GrpId_Depot Then
                            IsDepotLogin = True
                        End If
                        If LoginGroupId = GrpId_Branch Then
                            IsBranchLogin = True
                        End If
                        If LoginGroupId = GrpID_Stockiest Then
                            IsStockiestLogin = True
                        End If
                        IsShow_DataStockiestWise = False
                        SoldBy_AllowVoucherNCouponDiscPayMode = ds1.Tables("M_LedgerMaster").Rows(0).Item("AllowVoucherNCouponDiscPayMode")
                        ' Hiding rather than closing keeps this form in memory while FrmMDINew
                        ' takes over.
                        Me.Hide()
                        FrmMDINew.Show()
                    End If

                Else
                    MsgBox("Invalid Password.", MsgBoxStyle.Critical, "Check!!!")
                    TxtPassword.SelectAll()
                    TxtPassword.Focus()
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            ' Only the identity globals and the admin flag are cleared. Any SoldBy_* values
            ' assigned before the error keep their values.
            LoginUserNm = ""
            LoginPassword = ""
            LoginPasswd = ""
            LoginGroupId = 0
            UserId = 0
            It_HasAdminRights = False
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every construction writes the same fixed value into the application's registry settings
    ''' through SaveSetting.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SaveSetting("WindowXp1.0", "Parameters", "SC", "ax100x10")

    End Sub

    ''' <summary>
    ''' The button is disabled during the check so a second click cannot start another attempt.
    ''' Success and failure are both handled inside Is_AuthorizedUser, so its result is ignored
    ''' here.
    ''' </summary>
    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        BtnLogin.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Is_AuthorizedUser()
        Me.Cursor = Cursors.Arrow
        BtnLogin.Enabled = True
    End Sub

    ''' <summary>
    ''' Marking these characters as handled drops them from input that reaches this handler.
    ''' </summary>
    Private Sub FrmLoginWindow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The label's visibility follows the parity of the current second: even seconds show it and
    ''' odd seconds hide it. With the timer running, LblMsg blinks about once a second whatever the
    ''' tick interval.
    ''' </summary>
    Private Sub Show_N_Hide_Prompt()
        If Microsoft.VisualBasic.TimeOfDay.Second Mod 2 = 0 Then
            LblMsg.Visible = True
        ElseIf Microsoft.VisualBasic.TimeOfDay.Second Mod 2 = 1 Then
            LblMsg.Visible = False
        End If
    End Sub

    Private Sub TmrShowUpdateMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrShowUpdateMsg.Tick
        Call Show_N_Hide_Prompt()
    End Sub

    ''' <summary>
    ''' This starts "&lt;AssemblyName&gt;_AutoDownload.exe" from the startup folder and then exits.
    ''' For example, an assembly named "POS" runs "POS_AutoDownload.exe".
    ''' </summary>
    Private Sub LblDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDownload.Click
        LblDownload.Enabled = False
        Dim myStr As String = My.Application.Info.AssemblyName
        Process.Start(IO.Path.Combine(Application.StartupPath, myStr & "_AutoDownload.exe"))
        LblDownload.Enabled = True
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The 3D border gives hover feedback, and MouseLeave removes it.
    ''' </summary>
    Private Sub LblDownload_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDownload.MouseHover
        LblDownload.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub LblDownload_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDownload.MouseLeave
        LblDownload.BorderStyle = BorderStyle.None
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
    End Sub

    ''' <summary>
    ''' A new clock-seeded Random is made on each call. Next excludes its upper bound, so
    ''' GetRandom(1, 10) returns a value from 1 to 9.
    ''' </summary>
    Function GetRandom(ByVal Min As Integer, ByVal Max As Long) As Integer
        Dim Generator As System.Random = New System.Random()
        Return Generator.Next(Min, Max)
    End Function

    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click

    End Sub

    ''' <summary>
    ''' Key code 13 is Enter, which runs the same login path as clicking the button.
    ''' </summary>
    Private Sub TxtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPassword.KeyDown
        If e.KeyCode = 13 Then
            BtnLogin_Click(sender, New EventArgs())
        End If
    End Sub
End Class
