' Stands in for Microsoft XML Core Services (MSXML) as POS VelraTec and its updater use it in FetchIP:
' an HTTP GET through open/send/responseText. The request is made for real with .NET's WebRequest.
' The class carries the ProgId "MSXML2.ServerXMLHTTP.6.0", so the code's
' CreateObject("MSXML2.ServerXMLHTTP.6.0") gives an instance of it.
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices

Namespace MSXML

    Public Interface XMLHTTPRequest
        Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, Optional ByVal varAsync As Object = Nothing)
        Sub send()
        ReadOnly Property responseText() As String
    End Interface

    <ComVisible(True), ProgId("MSXML2.ServerXMLHTTP.6.0")> _
    Public Class XMLHTTPRequestClass
        Implements XMLHTTPRequest

        Private Method, Url As String
        Private Text As String = ""

        ' The request is always made when send is called and waits for the reply (the code asks
        ' for that, passing False for varAsync).
        Public Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, Optional ByVal varAsync As Object = Nothing) Implements XMLHTTPRequest.open
            Method = bstrMethod
            Url = bstrUrl
            Text = ""
        End Sub

        ' A reply with an HTTP error status still gives its text; no reply at all raises the error.
        Public Sub send() Implements XMLHTTPRequest.send
            If Url Is Nothing Then Throw New InvalidOperationException("open must be called before send.")
            Dim Request As WebRequest = WebRequest.Create(Url)
            Request.Method = Method
            Dim Response As WebResponse
            Try
                Response = Request.GetResponse()
            Catch ex As WebException When ex.Response IsNot Nothing
                Response = ex.Response
            End Try
            Using Response
                Using Reader As New StreamReader(Response.GetResponseStream())
                    Text = Reader.ReadToEnd()
                End Using
            End Using
        End Sub

        Public ReadOnly Property responseText() As String Implements XMLHTTPRequest.responseText
            Get
                Return Text
            End Get
        End Property
    End Class

End Namespace
