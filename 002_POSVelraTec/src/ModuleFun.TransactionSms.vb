' Sends an SMS by putting the escaped number and text into a URL template, requesting it over HTTP
' and returning the response body. Nothing is sent when the send flag isn't "Y" or the text is
' blank.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Module ModuleFun
    Public Function Send_Trans_Sms_Code(ByVal MobileNo As String, ByVal Sms As String) As String
        If Trim(UCase(ModuleFun.SendSMS)) = "Y" Then
            If Trim(Sms) = "" Then GoTo MyExitForLoop1

            Using cl As New System.Net.WebClient()

                baseurl = ModuleFun.TSMSUrl
                ' A null number becomes an empty string. Escaping stops characters such as & or
                ' spaces from breaking the URL.
                baseurl = Replace(baseurl, "<rqmbl>", Uri.EscapeDataString(If(MobileNo, "")))
                baseurl = Replace(baseurl, "<rqsms>", Uri.EscapeDataString(Sms))

                ' Fetch URL

                Using st As System.IO.Stream = cl.OpenRead(baseurl)
                    Using sr As New System.IO.StreamReader(st)
                        Dim z As String = sr.ReadToEnd


                        st.Close()
                        sr.Close()
                        Return z
                    End Using
                End Using
            End Using

        Else

        End If
' Both skip paths end here without a Return, so the caller gets Nothing.
MyExitForLoop1:
    End Function

End Module
