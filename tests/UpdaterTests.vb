' The updater (003, POS_VelraTec_AutoDownload.exe) run as a user runs it, from a folder of its own
' holding its POS_VelraTec.csz, against an instance of the web stand-in (stubs/WebService) that
' serves an update: a new POS_VelraTec.exe and a new NewTexBoxControl.dll.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Reflection.Emit

Public Class UpdaterTests
    Implements IDisposable

    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), "updater-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly app As String = Path.Combine(work, "app")
    Private ReadOnly served As String = Path.Combine(work, "updates")
    Private server As Process

    Public Sub New()
        Directory.CreateDirectory(app)
        Directory.CreateDirectory(served)
        For Each f In {"POS_VelraTec_AutoDownload.exe", "POS_VelraTec_AutoDownload.exe.config", "MSXML.dll"}
            If File.Exists(Path.Combine(ProgramDomain.OutDir, f)) Then File.Copy(Path.Combine(ProgramDomain.OutDir, f), Path.Combine(app, f))
        Next
        File.Copy(Path.Combine(ProgramDomain.OutDir, "NewTexBoxControl.dll"), Path.Combine(served, "NewTexBoxControl.dll"))
        WritePos(served)
    End Sub

    <Fact>
    Public Sub Downloads_the_served_files_beside_itself_and_starts_the_POS()
        StartServer()
        Dim updater As New ProgramDomain(Path.Combine(app, "POS_VelraTec_AutoDownload.exe"), False)
        updater.Run(AddressOf UpdatedSuccessfully)
        Assert.True(updater.WaitForExit(30), "the updater did not end")
        For Each f In Directory.GetFiles(served)
            Assert.Equal(File.ReadAllBytes(f), File.ReadAllBytes(Path.Combine(app, Path.GetFileName(f))))
        Next
        Assert.NotEmpty(Started())
    End Sub

    <Fact>
    Public Sub A_wrong_key_is_refused_and_nothing_is_written()
        StartServer("AuthKey=other")
        Dim before = Directory.GetFiles(app)
        Dim updater As New ProgramDomain(Path.Combine(app, "POS_VelraTec_AutoDownload.exe"), False)
        updater.Run(AddressOf RefusedAndClosed)
        Assert.True(updater.WaitForExit(30), "the updater did not end")
        Assert.Equal(before, Directory.GetFiles(app))
    End Sub

    <Fact>
    Public Sub A_failing_update_is_given_up_with_Cancel()
        StartServer("UpdateFolder=" & Path.Combine(work, "missing"))
        Dim updater As New ProgramDomain(Path.Combine(app, "POS_VelraTec_AutoDownload.exe"), False)
        updater.Run(AddressOf CancelledAndClosed)
        Assert.True(updater.WaitForExit(30), "the updater did not end")
    End Sub

    ' The error is answered with Cancel, then the user closes the window as when refused.
    Private Shared Sub CancelledAndClosed()
        ProgramDomain.Answers.Enqueue("Cancel")
        For i = 1 To 600
            ProgramDomain.AnswerMessageBoxes()
            If ProgramDomain.Messages.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        WaitForMessage(ProgramDomain.Messages.FirstOrDefault())
        Dim frm = Application.OpenForms(0)
        Dim shown = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For i = 1 To 100
            If CBool(shown.GetValue(frm)) Then
                frm.BeginInvoke(New Action(AddressOf frm.Close))
                Exit For
            End If
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ' In the updater's domain: answers its message boxes until it has shown text (at most 60 s), which
    ' must be its only message; answering no more, a failing updater cannot loop on.
    Private Shared Sub WaitForMessage(text As String)
        For i = 1 To 600
            ProgramDomain.AnswerMessageBoxes()
            If ProgramDomain.Messages.Contains(text) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ProgramDomain.Check(Sub() Assert.Equal({text}, ProgramDomain.Messages.ToArray()))
    End Sub

    Private Shared Sub UpdatedSuccessfully()
        WaitForMessage("Software has been Updated Successfully.")
    End Sub

    Private Shared Sub RefusedAndClosed()
        WaitForMessage("Invalid Authentication.")
        ' The user closes the updater's window once it is shown, its Load over (Mono's Form marks that).
        Dim frm = Application.OpenForms(0)
        Dim shown = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For i = 1 To 100
            If CBool(shown.GetValue(frm)) Then
                frm.BeginInvoke(New Action(AddressOf frm.Close))
                Exit For
            End If
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ' Starts an instance of the web stand-in on a free port serving the update folder, and writes the
    ' updater's POS_VelraTec.csz (host:port, base64 three times as the file format has it).
    Private Sub StartServer(ParamArray settings() As String)
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim args = String.Format("""{0}"" Port={1} ""UpdateFolder={2}"" {3}", Path.Combine(ProgramDomain.OutDir, "WebService.exe"), port, served, String.Join(" ", settings))
        server = Process.Start(New ProcessStartInfo("mono", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        server.BeginOutputReadLine()
        server.BeginErrorReadLine()
        Dim csz = "127.0.0.1:" & port
        For i = 1 To 3
            csz = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(csz))
        Next
        File.WriteAllText(Path.Combine(app, "POS_VelraTec.csz"), csz)
        For i = 1 To 100
            Try
                Using c As New WebClient
                    c.DownloadString("http://127.0.0.1:" & port & "/GetInfo/EgWays25.aspx")
                End Using
                Return
            Catch ex As WebException
                Threading.Thread.Sleep(200)
            End Try
        Next
        Throw New TimeoutException("the web stand-in did not answer")
    End Sub

    ' The new POS_VelraTec.exe: a program that only waits (two minutes at most) to be stopped.
    Private Shared Sub WritePos(dir As String)
        Dim asm = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("UpdatedPOS"), AssemblyBuilderAccess.Save, dir)
        Dim program = asm.DefineDynamicModule("UpdatedPOS", "POS_VelraTec.exe").DefineType("Program")
        Dim main = program.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static)
        Dim il = main.GetILGenerator()
        il.Emit(OpCodes.Ldc_I4, 120000)
        il.Emit(OpCodes.Call, GetType(Threading.Thread).GetMethod("Sleep", {GetType(Integer)}))
        il.Emit(OpCodes.Ret)
        program.CreateType()
        asm.SetEntryPoint(main)
        asm.Save("POS_VelraTec.exe")
    End Sub

    ' The processes run from the updater's folder (the POS it starts after an update).
    Private Function Started() As List(Of Process)
        Dim found As New List(Of Process)
        For Each p In Process.GetProcesses()
            Dim cmd = ""
            Try
                cmd = File.ReadAllText("/proc/" & p.Id & "/cmdline")
            Catch ex As IOException
            End Try
            If cmd.Contains(app & "/") Then found.Add(p)
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Started()
            p.Kill()
        Next
        If server IsNot Nothing Then server.Kill()
        Directory.Delete(work, True)
    End Sub
End Class
