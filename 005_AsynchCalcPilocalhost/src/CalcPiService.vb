Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols


<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="CalcPiServiceSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class CalcPiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        ' This is the default endpoint. Set Url after construction to call another server.
        Me.Url = "http://localhost/calcpiwebservicevb/calcpiservice.asmx"
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcPi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CalcPi(ByVal digits As Integer) As String
        ' The first element holds the String the service returns. The name "CalcPi" must match
        ' the method that the SOAP attribute above describes.
        Dim results() As Object = Me.Invoke("CalcPi", New Object() {digits})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginCalcPi(ByVal digits As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CalcPi", New Object() {digits}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Pass the IAsyncResult that BeginCalcPi returned. This waits if the call is still running
    ''' and raises any error the call met.
    ''' </summary>
    Public Function EndCalcPi(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
End Class
