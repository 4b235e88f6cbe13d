' Starts one of the suite's programs (POS_VelraTec.exe, the updater) as a user starts it, through its
' own Main, in an application domain of its own, so that Assembly.GetEntryAssembly is that program as
' FetchIP and ObjectFinder expect; test code then runs inside that domain (Run) and acts on the
' program's UI thread (Ui), while a thread there answers the message boxes the program shows.
Imports System.Threading

Public NotInheritable Class ProgramDomain
    Private ReadOnly domain As AppDomain
    Private ReadOnly main As Thread
    Public Shared ReadOnly OutDir As String = IO.Path.GetDirectoryName(GetType(ProgramDomain).Assembly.Location)

    Private Shared pos_ As ProgramDomain
    ''' <summary>The POS, started once for the tests that use it.</summary>
    Public Shared ReadOnly Property Pos As ProgramDomain
        Get
            If pos_ Is Nothing Then
                ' The text boxes are registered as FrmLoginWindow's constructor registers them, which
                ' on a new machine happens only after the login window's own boxes were created.
                SaveSetting("WindowXp1.0", "Parameters", "SC", "ax100x10")
                pos_ = New ProgramDomain(IO.Path.Combine(OutDir, "POS_VelraTec.exe"))
            End If
            Return pos_
        End Get
    End Property

    ' Mono's Application.StartupPath is the folder of the process's first command-line argument: that is
    ' made the program's exe while the program is started and driven, as when it runs by itself.
    <Runtime.InteropServices.DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(argc As Integer, argv() As String) As Integer
    End Function

    Private ReadOnly exe As String

    ''' <param name="answering">False: the test answers the message boxes itself (AnswerMessageBoxes).</param>
    Public Sub New(exe As String, Optional answering As Boolean = True)
        Me.exe = exe
        mono_runtime_set_main_args(1, {exe})
        Dim dir = IO.Path.GetDirectoryName(exe)
        Dim setup As New AppDomainSetup With {.ApplicationBase = dir, .ConfigurationFile = exe & ".config", .PrivateBinPath = OutDir}
        domain = AppDomain.CreateDomain(IO.Path.GetFileNameWithoutExtension(exe), Nothing, setup)
        If answering Then domain.DoCallBack(AddressOf StartAnswering)
        main = New Thread(Sub() domain.ExecuteAssembly(exe))
        main.SetApartmentState(ApartmentState.STA)
        main.IsBackground = True
        main.Start()
        For i = 1 To 600
            If Not main.IsAlive Then Return
            domain.DoCallBack(AddressOf ProbeStarted)
            If CBool(domain.GetData("started")) Then Return
            Thread.Sleep(100)
        Next
        Throw New TimeoutException(exe & " did not show a form")
    End Sub

    Private Shared Sub ProbeStarted()
        AppDomain.CurrentDomain.SetData("started", Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).Visible)
    End Sub

    ''' <summary>Runs body (a Shared method of the tests) in the program's domain; a failure there fails the test.</summary>
    Public Sub Run(body As CrossAppDomainDelegate)
        mono_runtime_set_main_args(1, {exe})
        domain.SetData("error", Nothing)
        domain.DoCallBack(body)
        Dim err = CStr(domain.GetData("error"))
        If err IsNot Nothing Then Throw New Xunit.Sdk.XunitException(err)
    End Sub

    ''' <summary>Waits for the program to end by itself; its windows then go, as its process's end takes
    ''' them (left on screen, they would keep the focus from the POS's windows).</summary>
    Public Function WaitForExit(seconds As Integer) As Boolean
        If Not main.Join(seconds * 1000) Then Return False
        domain.DoCallBack(AddressOf CloseDisplay)
        Return True
    End Function

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XCloseDisplay(display As IntPtr) As Integer
    End Function

    ' In the ended program's domain: its connection to the X server (Mono's, one a domain) is closed.
    Private Shared Sub CloseDisplay()
        Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim display = CType(x11.GetField("DisplayHandle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), IntPtr)
        If display <> IntPtr.Zero Then XCloseDisplay(display)
    End Sub

    ''' <summary>In the program's domain: records a failure for Run to raise in the test.</summary>
    Public Shared Sub Check(body As Action)
        Try
            body()
        Catch ex As Exception
            AppDomain.CurrentDomain.SetData("error", ex.ToString())
        End Try
    End Sub

    ''' <summary>In the program's domain: texts of the message boxes the program showed, in order, and
    ''' the buttons to answer the next ones with (else each gets its first button).</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly Answers As New Queue(Of String)

    ''' <summary>In the program's domain: runs f on the UI thread as a user's action and lets the
    ''' message loop settle.</summary>
    Public Shared Function Ui(Of T)(f As Func(Of T)) As T
        Dim main = Application.OpenForms(0)
        Dim call_ = main.BeginInvoke(f)
        call_.AsyncWaitHandle.WaitOne()
        Dim result = CType(main.EndInvoke(call_), T)
        Settle()
        Return result
    End Function

    Public Shared Sub Ui(a As Action)
        Ui(Function()
               a()
               Return True
           End Function)
    End Sub

    ''' <summary>In the program's domain: waits until the UI thread has handled what was queued.</summary>
    Public Shared Sub Settle(Optional ms As Integer = 300)
        Thread.Sleep(ms)
        If Application.OpenForms.Count > 0 Then Application.OpenForms(0).Invoke(New Action(Sub() Application.DoEvents()))
    End Sub

    Private Shared Sub StartAnswering()
        Dim t As New Thread(Sub()
                                Do
                                    Thread.Sleep(100)
                                    Try
                                        AnswerMessageBoxes()
                                    Catch
                                    End Try
                                Loop
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Shared ReadOnly answered As New HashSet(Of Form)

    ''' <summary>Answers the message boxes that are open now, recording their texts.</summary>
    Public Shared Sub AnswerMessageBoxes()
        Dim boxes As New List(Of Form)
        Dim forms = Application.OpenForms
        If forms.Count = 0 Then Return
        forms(0).Invoke(New Action(Sub() boxes.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm"))))
        For Each box In boxes
            If answered.Add(box) Then
                SyncLock Messages
                    Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                End SyncLock
                Dim want = If(Answers.Count > 0, Answers.Dequeue(), "")
                Dim buttons = box.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).ToList()
                Dim btn = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = want), buttons(0))
                ' PerformClick needs a focusable button, which Mono's message box doesn't give: raise Click.
                box.BeginInvoke(New Action(Sub() GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btn, New Object() {EventArgs.Empty})))
            End If
        Next
    End Sub
End Class
