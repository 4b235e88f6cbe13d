Imports System.IO

''' <summary>
''' Updates the application from a web service when the form loads. FetchIP runs first: it reads an
''' encoded address from a local .csz file, queries that host for the real server, and points ws at
''' it; the load handler stops if this reports failure. The handler then authenticates, fetches a
''' semicolon-separated file list and writes each downloaded file into the startup folder, keeping
''' only paths that TargetPath accepts. Finally it starts the main executable and exits. Decryptdata
''' decodes both the local file and the remote response.
''' </summary>
Public Class frmReadBinary
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared proxy: FetchIP sets its Url, and both download routines call it with the token from
    ''' SetAuthentication.
    ''' </summary>
    Private ws As New AutoDownloadWebService.Service1
    ''' <summary>
    ''' Names the executable started after updating, and also the settings file FetchIP reads
    ''' (extension swapped to .csz).
    ''' </summary>
    Private Exe_Nm As String = "POS_VelraTec.exe"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmReadBinary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If FetchIP() = False Then
            Exit Sub
        End If

        ' Repeats only when an exception occurs and the user picks Retry; every other path leaves
        ' through Exit Do.
        Do

            Try
                Dim STS As String
                ' The literal "False" signals rejection; otherwise the returned string is the
                ' token passed to later calls.
                STS = ws.SetAuthentication("<auth-key>")
                If STS = "False" Then
                    MsgBox("Invalid Authentication.")
                    Exit Do
                End If

                Dim Arr() As String = Split(ws.GetFileList(STS), ";")
                If Arr(0) = "False" Then
                    MsgBox("Invalid Access.")
                    Exit Do
                End If
                Dim Bt() As Byte
                Dim A() As String
                Dim FS As FileStream
                Dim i As Integer

                ' Stops one short of UBound, so the last split element is never downloaded; for
                ' "a.dll;b.exe;" that is the empty entry after the final semicolon.
                For i = 0 To UBound(Arr) - 1
                    Dim Target As String = TargetPath(Arr(i).ToString)
                    ' Names resolving outside the startup folder are skipped without a message.
                    If Target Is Nothing Then
                        Continue For
                    End If
                    Bt = ws.DownloadFile(Arr(i).ToString, STS)

                    ' FileMode.Create truncates any existing file; the Finally closes the stream
                    ' even if Write throws, so a retry can reopen it.
                    FS = File.Open(Target, FileMode.Create, FileAccess.Write)
                    Try
                        FS.Write(Bt, 0, Bt.Length)
                    Finally
                        FS.Close()
                    End Try
                Next

                MsgBox("Software has been Updated Successfully.", vbInformation, "Updated!!!")
                System.Diagnostics.Process.Start(Path.Combine(Application.StartupPath, Exe_Nm))
                Application.Exit()
                Exit Do

            Catch ex As Exception
                ' Retry restarts from authentication and downloads every file again.
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit Do
                End If
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Repeats the load handler's steps, but after an error it shows the message and loops again
    ''' with no option to stop.
    ''' </summary>
    Private Function LoadFiles() As Boolean

        Do
            Try
                Dim STS As String
                STS = ws.SetAuthentication("<auth-key>")
                If STS = "False" Then
                    MsgBox("Invalid Authentication.")
                    Exit Do
                End If

                Dim Arr() As String = Split(ws.GetFileList(STS), ";")
                If Arr(0) = "False" Then
                    MsgBox("Invalid Access.")
                    Exit Do
                End If
                Dim Bt() As Byte
                Dim A() As String
                Dim FS As FileStream
                Dim i As Integer

                For i = 0 To UBound(Arr) - 1
                    Dim Target As String = TargetPath(Arr(i).ToString)
                    If Target Is Nothing Then
                        Continue For
                    End If
                    Bt = ws.DownloadFile(Arr(i).ToString, STS)

                    FS = File.Open(Target, FileMode.Create, FileAccess.Write)
                    FS.Write(Bt, 0, Bt.Length)
                    FS.Close()
                Next

                MsgBox("Updated Successfully.")
                System.Diagnostics.Process.Start(Application.StartupPath & "\" & Exe_Nm)
                Application.Exit()
                Exit Do

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Loop
    End Function

    ''' <summary>
    ''' Returns the absolute path for a downloaded name, or Nothing if it leaves the startup folder.
    ''' </summary>
    Private Function TargetPath(ByVal name As String) As String
        Dim baseDir As String = Path.GetFullPath(Application.StartupPath)
        ' The trailing separator keeps the prefix test from matching a sibling folder: with base
        ' C:\App\, "..\AppX\f.dll" resolves to C:\AppX\f.dll and is rejected.
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir &= Path.DirectorySeparatorChar
        End If
        ' GetFullPath collapses ".." segments before the prefix test, so climbing out of the
        ' folder is caught.
        Dim full As String = Path.GetFullPath(Path.Combine(baseDir, name))
        If Not full.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Return Nothing
        End If
        Return full
    End Function

    ''' <summary>
    ''' Selects three nested Decryptdata passes instead of one, for both the local file and the
    ''' server response.
    ''' </summary>
    Private Const Use_3_Times_Decryption As Boolean = True
    Public Function FetchIP() As String

        Dim xmlhttp As MSXML.XMLHTTPRequest
        xmlhttp = New MSXML.XMLHTTPRequestClass()
        xmlhttp = CreateObject("MSXML2.ServerXMLHTTP.6.0")

        Dim F_Path = Application.StartupPath
        F_Path = F_Path & "\"

        ' The entry assembly's name becomes the path segment before Service1.asmx.
        Dim SID As String = System.Reflection.Assembly.GetEntryAssembly.GetName.Name
        '******* Added Decrypted EXE Name ********************************************************

        Dim Only_Exe_Nm As String = Replace(Exe_Nm, ".exe", "")

        Dim File As String = Only_Exe_Nm & ".csz"
        Dim F_P = F_Path & File

        Dim Read_URL As String
        Dim Decrypted_URL As String
        Dim Url As String

        Dim sb As New System.Text.StringBuilder
        If System.IO.File.Exists(F_P) Then
            sb.Append(System.IO.File.ReadAllText(F_P))
            If Use_3_Times_Decryption Then
                Decrypted_URL = Decryptdata(Decryptdata(Decryptdata(sb.ToString)))
            Else
                Decrypted_URL = Decryptdata(sb.ToString)
            End If
        Else
            ' The Boolean False is returned through the String result and compares equal to False
            ' in the load handler.
            MsgBox("File Not Found: " & File)
            FetchIP = False
            Exit Function
        End If

        Try
            Try
                ' The third argument False makes the request synchronous, so responseText is ready
                ' after send.
                xmlhttp.open("GET", "http://" & Decrypted_URL & "/GetInfo/EgWays25.aspx?", False)
                xmlhttp.send()
                Read_URL = xmlhttp.responseText
            Catch ex As Exception
                ' If the request fails, a built-in response is used instead.
                Read_URL = "VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ==;VWxkR05tVldaR2hsV0U1UFdsaGtTbUp1V1hsT1VUMDk=;VmxoT2VWZ3dWbGc9;Vm1sT1QxRklaR3RaYXpsdFRVUmpkMDVzT1VaVFZ6VXk=;VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ==;VWxkR05tVldaR2hsV0U1WVdsZEpQUT09;VmxoT2VWZ3dWbGc9;Vm1sT1QxRklaR3RaYXpsdFRVUmpkMDVzT1VaVFZ6VXk=;VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ=="
            End Try
            Dim value() As String = Read_URL.Split(New Char() {";"c})
            ' With more than eight entries the ninth (index 8) is used; otherwise the first.
            If value.Length > 8 Then
                If Use_3_Times_Decryption Then
                    Url = Decryptdata(Decryptdata(Decryptdata(value(8))))
                Else
                    Url = Decryptdata(value(8))
                End If
            Else
                If Use_3_Times_Decryption Then
                    Url = Decryptdata(Decryptdata(Decryptdata(value(0))))
                Else
                    Url = Decryptdata(value(0))
                End If
            End If

            ws.Url = "http://" & Replace(Trim(Url), vbCrLf, "") & "/" & SID & "/Service1.asmx"
            FetchIP = True
        Catch ex As Exception
            FetchIP = False
            MsgBox("Error In Autodownload File: " & vbCrLf & ex.Message)
            ' Process.Kill follows Application.Exit so the process ends at once.
            Application.Exit()
            System.Diagnostics.Process.GetCurrentProcess().Kill()
        End Try

    End Function

    ''' <summary>
    ''' Turns Base64 text into bytes, then UTF-8 characters; invalid Base64 throws FormatException.
    ''' </summary>
    Public Function Decryptdata(ByVal encryptdata As String) As String
        Dim decryptpwd As String = ""
        Dim encoder As New System.Text.UTF8Encoding
        Dim utf8Decode As System.Text.Decoder = encoder.GetDecoder
        Dim todecode_byte() As Byte = Convert.FromBase64String(encryptdata)
        Dim charCount As Integer = utf8Decode.GetCharCount(todecode_byte, 0, todecode_byte.Length)
        ' VB sizes this array charCount + 1, so the final slot is dropped below: 5 characters give
        ' a 6-element array and a 5-character string.
        Dim decoded_char(charCount) As Char
        utf8Decode.GetChars(todecode_byte, 0, todecode_byte.Length, decoded_char, 0)
        decryptpwd = New String(decoded_char, 0, decoded_char.Length - 1)
        Return decryptpwd

    End Function

End Class
