' Stand-in for the updater's web service /POS_VelraTec_AutoDownload/Service1.asmx (the server side
' of the AutoDownloadWebService.Service1 proxy): hands out the files of the folder named by the
' UpdateFolder setting to a caller that sent the AuthKey setting.
Namespace WebService

    Public Class Service1
        Private Shared Tokens As New List(Of String)

        ' A token for the other calls, or "False" when the key is wrong.
        Public Function SetAuthentication(ByVal Key As String) As String
            If Key <> Setting("AuthKey") Then Return "False"
            Dim Token As String = Guid.NewGuid().ToString("N")
            SyncLock Tokens
                Tokens.Add(Token)
            End SyncLock
            Return Token
        End Function

        ' "name1;name2;...;", or "False;" for an unknown token.
        Public Function GetFileList(ByVal Token As String) As String
            If Not Known(Token) Then Return "False;"
            Dim Names() As String = Directory.GetFiles(SettingPath("UpdateFolder"))
            Array.Sort(Names, StringComparer.Ordinal)
            Dim List As String = ""
            For Each Name As String In Names
                List &= Path.GetFileName(Name) & ";"
            Next
            Return List
        End Function

        Public Function DownloadFile(ByVal FileName As String, ByVal Token As String) As Byte()
            If Not Known(Token) Then Throw New UnauthorizedAccessException("Invalid Access.")
            Return File.ReadAllBytes(Path.Combine(SettingPath("UpdateFolder"), Path.GetFileName(FileName)))
        End Function

        Private Function Known(ByVal Token As String) As Boolean
            SyncLock Tokens
                Return Tokens.Contains(Token)
            End SyncLock
        End Function
    End Class

End Namespace
