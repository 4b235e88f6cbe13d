' The start: the program's own Main, the login window, the main window and its menus.
Imports POS_VelraTec

Public Class StartTests

    <Fact>
    Public Sub Login_opens_the_main_window_with_the_database_menu()
        ProgramDomain.Pos.Run(AddressOf LoginAndOpenMenu)
    End Sub

    Private Shared Sub LoginAndOpenMenu()
        ProgramDomain.Check(
            Sub()
                ' The main window returned by Mdi must already be shown.
                Dim main = Mdi()
                Assert.True(main.Visible)
                ' The database's active menu rows, trimmed because the column may carry padding.
                Dim seeded = Db.Table("SELECT FormName FROM Inv_M_MenuMaster WHERE ActiveStatus='Y'").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)).Trim()).ToList()
                Dim tags = MenuItems(main).Select(Function(i) CStr(i.Tag)).ToList()
                ' Both lists are sorted before comparing, so only the set of form names counts; a
                ' menu item with no active row, or an active row with no item, fails the test.
                Assert.Equal(seeded.OrderBy(Function(x) x), tags.OrderBy(Function(x) x))
                Dim bill = OpenFromMenu("FrmCustomerBill")
                ' A form opened from the menu must have this main window as its MDI parent.
                Assert.Same(main, ProgramDomain.Ui(Function() bill.MdiParent))
                ProgramDomain.Ui(Sub() bill.Dispose())

                ' A branch's party row as the party master saves it, AllowBillType blank: the masters
                ' load at its login too, with the PV bill only (else the error is answered No).
                Dim loaded As Boolean, kinds As String
                ' The Finally block restores AllowBillType A and reloads the masters even if the
                ' blank-type load throws, so later tests see the full lists.
                Try
                    Grp_Allow_BillType = ""
                    ' Two answers are queued for the boxes this load may show: OK, then No.
                    ProgramDomain.Answers.Enqueue("OK") : ProgramDomain.Answers.Enqueue("No")
                    loaded = ProgramDomain.Ui(Function() Load_MasterTables())
                    ' The bill types the load left in Combo_DS are joined into one string, such as
                    ' P when only the PV bill is offered.
                    kinds = String.Join(",", Combo_DS.Tables(Tbl_BillType).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ValFld"))))
                Finally
                    ' Cleared so that an answer this load left unused cannot be taken by a later
                    ' box.
                    ProgramDomain.Answers.Clear()
                    Grp_Allow_BillType = "A"
                    ProgramDomain.Ui(Sub() Load_MasterTables())
                End Try
                ' If this fails, the assertion text lists every message shown so far.
                Assert.True(loaded, String.Join("|", ProgramDomain.Messages))
                Assert.Equal("P", kinds)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_wrong_password_keeps_the_login_window_open()
        ProgramDomain.Pos.Run(AddressOf WrongPassword)
    End Sub

    Private Shared Sub WrongPassword()
        ProgramDomain.Check(
            Sub()
                Dim login = LoginForm()
                If Not ProgramDomain.Ui(Function() login.Visible) Then
                    ' Already logged in by another test: a second login window, as the program's.
                    login = ProgramDomain.Ui(Function()
                                                 Dim f As New FrmLoginWindow
                                                 f.Show()
                                                 Return f
                                             End Function)
                End If
                Dim before = ProgramDomain.Messages.Count
                TypeLogin(login, "admin", "not-the-password")
                ' The last message after the attempt must be the refusal.
                Assert.Equal("Invalid Password.", ProgramDomain.Messages.Skip(before).Last())
                Assert.True(ProgramDomain.Ui(Function() login.Visible))
                ' The login window is disposed only when a main window is visible, so a login
                ' window that is the program's only window stays open.
                If ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmMDINew)().Any(Function(f) f.Visible)) Then ProgramDomain.Ui(Sub() login.Dispose())
            End Sub)
    End Sub

    <Fact>
    Public Sub A_user_logging_in_after_a_wrong_admin_password_gets_no_admin_rights()
        ProgramDomain.Pos.Run(AddressOf NoAdminAfterWrongPassword)
    End Sub

    Private Shared Sub NoAdminAfterWrongPassword()
        ProgramDomain.Check(
            Sub()
                Mdi()
                ' A non-admin user (IsAdmin N) at branch WR, whose password equals its name.
                Db.Exec("INSERT INTO Inv_M_UserMaster(UserId,UserName,Passw,GroupID,BranchCode,IsAdmin,ActiveStatus) VALUES(52,'clerk52','clerk52',0,'WR','N','Y')")
                Dim login = ProgramDomain.Ui(Function()
                                                 Dim f As New FrmLoginWindow
                                                 f.Show()
                                                 Return f
                                             End Function)
                ' The wrong admin password comes first, so the clerk logs in after a failed admin
                ' attempt in the same window.
                TypeLogin(login, "admin", "not-the-password")
                TypeLogin(login, "clerk52", "clerk52")
                ' Read before logging back in as admin, because that login would change
                ' It_HasAdminRights.
                Dim clerkIsAdmin = It_HasAdminRights
                ' Back to the head-office user for the other tests.
                ProgramDomain.Ui(Sub() login.Show())
                TypeLogin(login, "admin", "admin123")
                ProgramDomain.Ui(Sub() login.Dispose())
                ' Asserted last, so that even a failure leaves the admin logged in for the other
                ' tests.
                Assert.False(clerkIsAdmin)
            End Sub)
    End Sub
End Class
