' In the POS's domain: the steps a user takes in the running program, shared by the job tests.
Imports POS_VelraTec

Public Module PosSession
    Public Function LoginForm() As FrmLoginWindow
        Return ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmLoginWindow)().First())
    End Function

    ''' <summary>Types the user and password into the login window and clicks Login.</summary>
    Public Sub TypeLogin(login As FrmLoginWindow, user As String, password As String)
        ProgramDomain.Ui(Sub()
                             login.TxtUserName.Text = user
                             login.TxtPassword.Text = password
                             login.BtnLogin.PerformClick()
                         End Sub)
    End Sub

    ''' <summary>The main window, logging in as the head-office user of the fixed rows first if needed.</summary>
    Public Function Mdi() As FrmMDINew
        Dim main = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmMDINew)().FirstOrDefault())
        If main Is Nothing OrElse Not main.Visible Then
            TypeLogin(LoginForm(), "admin", "admin123")
            For i = 1 To 100
                main = ProgramDomain.Ui(Function() Application.OpenForms.OfType(Of FrmMDINew)().FirstOrDefault())
                If main IsNot Nothing AndAlso main.Visible Then Exit For
            Next
            ProgramDomain.Settle(2000)
        End If
        Return main
    End Function

    ''' <summary>The database menu's items: their Tag is the form they open.</summary>
    Public Function MenuItems(main As FrmMDINew) As List(Of ToolStripMenuItem)
        Return ProgramDomain.Ui(Function() main.MenuStrip_Menu.Items.OfType(Of ToolStripMenuItem)().
                                    SelectMany(Function(top) top.DropDownItems.OfType(Of ToolStripMenuItem)()).
                                    Where(Function(item) item.Name.StartsWith("DBMenu")).ToList())
    End Function

    ''' <summary>Clicks the menu item that opens formName and returns the child form it opened.</summary>
    Public Function OpenFromMenu(formName As String) As Form
        Dim main = Mdi()
        Dim item = MenuItems(main).First(Function(i) CStr(i.Tag) = formName)
        ProgramDomain.Ui(Sub() item.PerformClick())
        Return ProgramDomain.Ui(Function() main.MdiChildren.First(Function(f) f.GetType().Name = formName))
    End Function
End Module
