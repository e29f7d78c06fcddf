' Stand-in for the CalcPi web service (calcpiservice.asmx) that the proxy AsynchCalcPi.localhost.CalcPiService
' calls. It is not the real service: a small SOAP 1.1 listener that answers the one operation the proxy has,
' CalcPi(digits), with pi computed to that many decimals, and answers a SOAP fault when the computation fails.
' Start: mono CalcPiService.exe [prefix]   (default prefix: the proxy's own address)
Public Module CalcPiServer
    Public Const DefaultPrefix As String = "http://localhost/calcpiwebservicevb/calcpiservice.asmx/"
    Private Const ServiceNamespace As String = "http://tempuri.org/"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public Sub Main(ByVal args() As String)
        Dim prefix As String = If(args.Length > 0, args(0), DefaultPrefix)
        Start(prefix)
        Console.WriteLine("CalcPi stand-in service listening on " & prefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ' Starts listening on the prefix and answers each request on a worker thread, until the listener is stopped.
    Public Function Start(ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(prefix.EndsWith("/"), prefix, prefix & "/"))
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When Not listener.IsListening
                Return
            End Try
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) Answer(context))
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim body As String
        Try
            Dim request As New XmlDocument()
            request.Load(context.Request.InputStream)
            Dim names As New XmlNamespaceManager(request.NameTable)
            names.AddNamespace("s", SoapNamespace)
            names.AddNamespace("t", ServiceNamespace)
            Dim digits As XmlNode = request.SelectSingleNode("/s:Envelope/s:Body/t:CalcPi/t:digits", names)
            If digits Is Nothing Then Throw New ArgumentException("The request holds no CalcPi/digits element.")
            body = Envelope(Sub(w)
                                w.WriteStartElement("CalcPiResponse", ServiceNamespace)
                                w.WriteElementString("CalcPiResult", ServiceNamespace, CalcPi(XmlConvert.ToInt32(digits.InnerText)))
                                w.WriteEndElement()
                            End Sub)
            context.Response.StatusCode = 200
        Catch ex As Exception
            body = Envelope(Sub(w)
                                w.WriteStartElement("soap", "Fault", SoapNamespace)
                                w.WriteElementString("faultcode", "soap:Server")
                                w.WriteElementString("faultstring", ex.Message)
                                w.WriteElementString("detail", "") ' a fault in the body's processing carries a detail
                                w.WriteEndElement()
                            End Sub)
            context.Response.StatusCode = 500
        End Try
        Dim bytes() As Byte = New UTF8Encoding(False).GetBytes(body)
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Envelope(ByVal writeBody As Action(Of XmlWriter)) As String
        Dim text As New StringWriter()
        Using w As XmlWriter = XmlWriter.Create(text, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("soap", "Envelope", SoapNamespace)
            w.WriteStartElement("soap", "Body", SoapNamespace)
            writeBody(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return text.ToString()
    End Function

    ' Pi to the given number of decimals (cut off, not rounded), by Machin's formula: pi = 16 atan(1/5) - 4 atan(1/239).
    Public Function CalcPi(ByVal digits As Integer) As String
        If digits < 0 Then Throw New ArgumentOutOfRangeException("digits", digits, "The number of digits cannot be negative.")
        Dim unit As BigInteger = BigInteger.Pow(10, digits + 10)
        Dim pi As BigInteger = (16 * ArcTanInverse(5, unit) - 4 * ArcTanInverse(239, unit)) / BigInteger.Pow(10, 10)
        Dim text As String = pi.ToString()
        Return If(digits = 0, text, text.Substring(0, 1) & "." & text.Substring(1))
    End Function

    ' atan(1/x) * unit, summing the series 1/x - 1/(3x^3) + 1/(5x^5) - ...
    Private Function ArcTanInverse(ByVal x As Integer, ByVal unit As BigInteger) As BigInteger
        Dim power As BigInteger = unit / x
        Dim sum As BigInteger = power
        Dim xSquared As Integer = x * x
        Dim n As Integer = 1
        While Not power.IsZero
            power /= xSquared
            n += 2
            If (n \ 2) Mod 2 = 1 Then sum -= power / n Else sum += power / n
        End While
        Return sum
    End Function
End Module
