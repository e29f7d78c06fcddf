Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="CalcPiServiceSoap", [Namespace]:="http://tempuri.org/"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CalcPiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        ' This is the default endpoint. Set Url after construction to call another server.
        Me.Url = "http://localhost/calcpiwebservicevb/calcpiservice.asmx"
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcPi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CalcPi(ByVal digits As Integer) As String
        ' The first element holds the String the service returns.
        ' "CalcPi" must match this method's name, because its attribute supplies the SOAP
        ' action and namespaces. BeginCalcPi uses it too, so renaming the method breaks every
        ' call.
        Dim results() As Object = Me.Invoke("CalcPi", New Object() {digits})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginCalcPi(ByVal digits As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CalcPi", New Object() {digits}, callback, asyncState)
    End Function
    
    Public Function EndCalcPi(ByVal asyncResult As System.IAsyncResult) As String
        ' Pass only the IAsyncResult that BeginCalcPi returned. This waits if the call is still
        ' running. A service fault raised by the background call is thrown here, not in BeginCalcPi.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
End Class
