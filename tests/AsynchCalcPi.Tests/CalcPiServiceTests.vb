' The proxy CalcPiService against the stand-in service, started on a free port of this machine.
Public Class ServiceFixture
    Implements IDisposable

    Public ReadOnly Address As String
    Private ReadOnly listener As HttpListener

    Public Sub New()
        ' Port 0 makes the system pick a free loopback port. The probe is stopped so the HTTP
        ' listener can bind that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Start adds the trailing slash that an HttpListener prefix requires.
        Address = "http://127.0.0.1:" & port & "/calcpiwebservicevb/calcpiservice.asmx"
        listener = CalcPiServiceStub.CalcPiServer.Start(Address)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener ends its serving loop, which exits once IsListening is false.
        listener.Close()
    End Sub
End Class

''' <summary>
''' The fixture starts one server for all tests in this class. Each test gets a new instance whose
''' proxy points at that server.
''' </summary>
Public Class CalcPiServiceTests
    Implements IClassFixture(Of ServiceFixture)

    Private Const Pi50 As String = "3.14159265358979323846264338327950288419716939937510"
    Private ReadOnly service As New CalcPiService()

    Public Sub New(ByVal fixture As ServiceFixture)
        service.Url = fixture.Address
    End Sub

    <Fact>
    Public Sub CalcPiReturnsPiToTheAskedCount()
        Assert.Equal(Pi50, service.CalcPi(50))
    End Sub

    <Fact>
    Public Sub BeginCalcPiHandsTheResultToTheCallbackThroughEndCalcPi()
        Dim result As String = Nothing
        Dim done As New Threading.ManualResetEvent(False)
        Dim state As New Object()
        Dim seenState As Object = Nothing
        service.BeginCalcPi(50, Sub(asyncResult)
                                    seenState = asyncResult.AsyncState
                                    result = service.EndCalcPi(asyncResult)
                                    done.Set()
                                End Sub, state)
        ' The 30-second bound makes a lost callback fail the test instead of hanging it.
        Assert.True(done.WaitOne(30000))
        Assert.Equal(Pi50, result)
        ' The object passed to BeginCalcPi must reach the callback as the same reference.
        Assert.Same(state, seenState)
    End Sub

    <Fact>
    Public Sub AServiceFaultIsThrownByEndCalcPiAndCalcPiNotByBeginCalcPi()
        ' A negative count makes the server answer with a SOAP fault. The call begins without
        ' throwing, and the fault is raised only by EndCalcPi.
        Dim asyncResult As IAsyncResult = service.BeginCalcPi(-1, Nothing, Nothing)
        Assert.Throws(Of SoapException)(Function() service.EndCalcPi(asyncResult))
        Assert.Throws(Of SoapException)(Function() service.CalcPi(-1))
    End Sub
End Class
