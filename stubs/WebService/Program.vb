' Stand-in for the POS's web servers, which cannot be had here. One HttpListener on 127.0.0.1
' answers what the programs call over HTTP:
'   GET /GetInfo/ObviDor25.aspx, /GetInfo/EgWays25.aspx  the connection lookup (FetchIP): nine
'       ';'-separated fields, each base64 three times as the format has it, built from the settings
'       so that every server it names is on this machine;
'   POST /MyWebService/bisplservice.asmx                 the POS's web service (Bispl.vb), SOAP 1.1
'       document/literal as ASP.NET answers it, each method running its SQL on the SQL Server
'       stand-in through System.Data.SqlClient;
'   POST /POS_VelraTec_AutoDownload/Service1.asmx        the updater's service (Service1.vb);
'   GET <SmsPath>...                                      the SMS gateway of M_CompanyMaster.TSMSUrl:
'       logs each message and answers as a gateway does.
' Settings: WebService.exe.config (appSettings); Name=Value arguments override them, e.g.
'   mono out/WebService.exe Port=8091 AuthKey=other
' stubs/WebService/start.sh starts it and writes out/POS_VelraTec.csz.
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace WebService

    Public Module Program
        Public Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private SmsCount As Integer

        Public Sub Main(ByVal args() As String)
            For Each k As String In System.Configuration.ConfigurationManager.AppSettings.AllKeys
                Settings(k) = System.Configuration.ConfigurationManager.AppSettings(k)
            Next
            For Each a As String In args
                Dim i As Integer = a.IndexOf("="c)
                If i > 0 Then Settings(a.Substring(0, i)) = a.Substring(i + 1)
            Next
            Dim Listener As New HttpListener()
            Listener.Prefixes.Add("http://" & Setting("Host") & ":" & Setting("Port") & "/")
            Listener.Start()
            Console.WriteLine("WebService stand-in listening on http://" & Setting("Host") & ":" & Setting("Port") & "/")
            Do
                Dim Ctx As HttpListenerContext = Listener.GetContext()
                System.Threading.ThreadPool.QueueUserWorkItem(AddressOf Answer, Ctx)
            Loop
        End Sub

        Public Function Setting(ByVal Name As String) As String
            Dim Value As String = Nothing
            If Settings.TryGetValue(Name, Value) Then Return Value
            Return ""
        End Function

        ' A folder or file named in the settings, relative to the exe's folder.
        Public Function SettingPath(ByVal Name As String) As String
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Setting(Name))
        End Function

        Private Sub Answer(ByVal State As Object)
            Dim Ctx As HttpListenerContext = State
            Dim Url As String = Ctx.Request.Url.AbsolutePath
            Try
                If Url.Equals("/GetInfo/ObviDor25.aspx", StringComparison.OrdinalIgnoreCase) OrElse
                   Url.Equals("/GetInfo/EgWays25.aspx", StringComparison.OrdinalIgnoreCase) Then
                    Reply(Ctx, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(GetInfo()))
                ElseIf Url.Equals("/MyWebService/bisplservice.asmx", StringComparison.OrdinalIgnoreCase) Then
                    Soap.Answer(Ctx, GetType(Bispl))
                ElseIf Url.Equals("/POS_VelraTec_AutoDownload/Service1.asmx", StringComparison.OrdinalIgnoreCase) Then
                    Soap.Answer(Ctx, GetType(Service1))
                ElseIf Url.StartsWith(Setting("SmsPath"), StringComparison.OrdinalIgnoreCase) Then
                    Reply(Ctx, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(Sms(Ctx.Request)))
                Else
                    Reply(Ctx, 404, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("Not Found: " & Url))
                End If
            Catch ex As Exception
                Console.WriteLine(Url & ": " & ex.ToString())
                Try
                    Reply(Ctx, 500, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(ex.Message))
                Catch
                End Try
            End Try
        End Sub

        Public Sub Reply(ByVal Ctx As HttpListenerContext, ByVal Status As Integer, ByVal ContentType As String, ByVal Body() As Byte)
            Ctx.Response.StatusCode = Status
            Ctx.Response.ContentType = ContentType
            Ctx.Response.ContentLength64 = Body.Length
            Ctx.Response.OutputStream.Write(Body, 0, Body.Length)
            Ctx.Response.Close()
        End Sub

        ' SQL server, database, user, password, web server, web database, web user, web password,
        ' web-site server (the host of the .asmx services: this stand-in).
        Private Function GetInfo() As String
            Dim Me_ As String = Setting("Host") & ":" & Setting("Port")
            Dim Fields() As String = {Setting("SqlServer"), Setting("Database"), Setting("SqlUser"), Setting("SqlPassword"), Me_,
                                      Setting("WebDatabase"), Setting("WebSqlUser"), Setting("WebSqlPassword"), Me_}
            For i As Integer = 0 To UBound(Fields)
                For n As Integer = 1 To 3
                    Fields(i) = Convert.ToBase64String(Encoding.UTF8.GetBytes(Fields(i)))
                Next
            Next
            Return String.Join(";", Fields)
        End Function

        Private Function Sms(ByVal Req As HttpListenerRequest) As String
            Dim Id As Integer = System.Threading.Interlocked.Increment(SmsCount)
            Dim Line As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Id & vbTab & Uri.UnescapeDataString(Req.Url.PathAndQuery)
            SyncLock Settings
                File.AppendAllText(SettingPath("SmsLog"), Line & Environment.NewLine)
            End SyncLock
            Console.WriteLine("SMS " & Line)
            Return "Message Submitted Successfully. MessageId: " & Id
        End Function
    End Module

    ' SOAP 1.1, document/literal, wrapped, as an ASP.NET web service speaks it: the request element
    ' is named after the method and holds one element per parameter; the response element
    ' <Method>Response holds <Method>Result and the ByRef parameters. Messages are read and written
    ' with the XmlSerializer mappings a SoapHttpClientProtocol proxy makes for the same signature.
    Public Module Soap
        Public Const Ns As String = "http://tempuri.org/"
        Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Private Serializers As New Dictionary(Of MethodInfo, XmlSerializer())

        Public Sub Answer(ByVal Ctx As HttpListenerContext, ByVal Service As Type)
            Dim Body As New MemoryStream()
            Dim Status As Integer = 200
            Using W As XmlWriter = XmlWriter.Create(Body, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                W.WriteStartDocument()
                W.WriteStartElement("soap", "Envelope", SoapNs)
                W.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                W.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
                W.WriteStartElement("Body", SoapNs)
                Try
                    Dim Method As MethodInfo = Nothing
                    Dim Args() As Object
                    Using R As XmlReader = XmlReader.Create(Ctx.Request.InputStream)
                        R.ReadToFollowing("Body", SoapNs)
                        R.Read()
                        R.MoveToContent()
                        If R.NodeType = XmlNodeType.Element AndAlso R.NamespaceURI = Ns Then Method = Service.GetMethod(R.LocalName)
                        If Method Is Nothing Then Throw New InvalidOperationException("Server did not recognize the value of HTTP Header SOAPAction: " & Ctx.Request.Headers("SOAPAction") & ".")
                        Args = Mappings(Method)(0).Deserialize(R)
                    End Using
                    Dim Result As Object
                    Try
                        Result = Method.Invoke(Activator.CreateInstance(Service), Args)
                    Catch ex As TargetInvocationException
                        Console.WriteLine(Service.Name & "." & Method.Name & ": " & ex.InnerException.Message)
                        Throw ex.InnerException
                    End Try
                    Dim Outs As New List(Of Object) From {Result}
                    For Each P As ParameterInfo In Method.GetParameters()
                        If P.ParameterType.IsByRef Then Outs.Add(Args(P.Position))
                    Next
                    Mappings(Method)(1).Serialize(W, Outs.ToArray())
                Catch ex As Exception
                    Status = 500
                    W.WriteStartElement("Fault", SoapNs)
                    W.WriteElementString("faultcode", "soap:Server")
                    W.WriteElementString("faultstring", "Server was unable to process request. ---> " & ex.Message)
                    W.WriteElementString("detail", "")
                    W.WriteEndElement()
                End Try
                W.WriteEndElement()
                W.WriteEndElement()
                W.WriteEndDocument()
            End Using
            Reply(Ctx, Status, "text/xml; charset=utf-8", Body.ToArray())
        End Sub

        ' (0) reads the request element, (1) writes the response element.
        Private Function Mappings(ByVal Method As MethodInfo) As XmlSerializer()
            SyncLock Serializers
                If Not Serializers.ContainsKey(Method) Then
                    Dim Ins As New List(Of XmlReflectionMember)
                    Dim Outs As New List(Of XmlReflectionMember) From {Member(Method.Name & "Result", Method.ReturnType)}
                    For Each P As ParameterInfo In Method.GetParameters()
                        If P.ParameterType.IsByRef Then
                            Ins.Add(Member(P.Name, P.ParameterType.GetElementType()))
                            Outs.Add(Member(P.Name, P.ParameterType.GetElementType()))
                        Else
                            Ins.Add(Member(P.Name, P.ParameterType))
                        End If
                    Next
                    Serializers(Method) = {Serializer(Method.Name, Ins), Serializer(Method.Name & "Response", Outs)}
                End If
                Return Serializers(Method)
            End SyncLock
        End Function

        Private Function Serializer(ByVal Element As String, ByVal Members As List(Of XmlReflectionMember)) As XmlSerializer
            Dim Mapping As XmlMapping = New XmlReflectionImporter().ImportMembersMapping(Element, Ns, Members.ToArray(), True)
            Return XmlSerializer.FromMappings(New XmlMapping() {Mapping})(0)
        End Function

        Private Function Member(ByVal Name As String, ByVal Type As Type) As XmlReflectionMember
            Return New XmlReflectionMember With {.MemberName = Name, .MemberType = Type}
        End Function
    End Module

End Namespace
