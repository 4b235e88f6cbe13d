Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AutoDownloadWebService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The service address is fixed to the local machine. A caller that talks to another
            ' server must set Url on the instance before its first call, because every Invoke
            ' posts to whatever Url holds at that moment.
            Me.Url = "http://127.0.0.1/POS_VelraTec_AutoDownload/Service1.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetAuthentication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAuthentication(ByVal Key As String) As String
            ' Invoke finds this method's SOAP attribute by the name passed, so the string must
            ' match the method's own name exactly. It posts Key in a wrapped literal request and
            ' returns the response's values with the return value first; a SOAP fault from the
            ' server surfaces as a SoapException, not as a result.
            Dim results() As Object = Me.Invoke("SetAuthentication", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileList(ByVal Token As String) As String
            ' This is the same round trip as SetAuthentication. The list comes back as one string
            ' in whatever layout the service writes, and nothing here parses it.
            Dim results() As Object = Me.Invoke("GetFileList", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFile(ByVal FileName As String, ByVal Token As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("DownloadFile", New Object() {FileName, Token})
            ' The response element is declared base64Binary, so the XML serializer has already
            ' decoded its text into the file's bytes and the cast only unwraps them.
            Return CType(results(0),Byte())
        End Function
    End Class
End Namespace
