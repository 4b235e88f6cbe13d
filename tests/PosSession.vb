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

    ''' <summary>Raises a control's own event (OnClick, OnKeyDown, OnLostFocus...) as the user's click, key or move does.</summary>
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Keys or clicks sent through the X server (xdotool), as the user's keyboard and mouse send
    ''' them (Mono's SendKeys sends Delete as OemPeriod).</summary>
    Public Sub Xdotool(args As String)
        Process.Start("xdotool", args).WaitForExit()
    End Sub

    ''' <summary>Fails unless the user can reach c (visible and enabled); returns c to be typed into or clicked.</summary>
    Public Function Usable(Of T As Control)(c As T) As T
        Assert.True(c.Visible AndAlso c.Enabled, c.Name & " is not visible and enabled")
        Return c
    End Function

    ''' <summary>Answers the next file dialog the program opens (open or save) with this file name, as a user types it and clicks the dialog's button.</summary>
    Public Sub AnswerFileDialog(path As String)
        Dim main = Application.OpenForms(0)
        Dim t As New Threading.Thread(
            Sub()
                For i = 1 To 300
                    Threading.Thread.Sleep(100)
                    Dim dlg As Form = Nothing
                    main.Invoke(New Action(Sub() dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)))
                    If dlg Is Nothing Then Continue For
                    dlg.BeginInvoke(New Action(
                        Sub()
                            Dim owner = GetType(Form).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm").GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                            Dim fld = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner)
                            CType(fld("fileNameComboBox"), ComboBox).Text = path
                            Raise(CType(fld("openSaveButton"), Button), "OnClick", EventArgs.Empty)
                        End Sub))
                    Return
                Next
            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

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
