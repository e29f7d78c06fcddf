' Start of the CalcPi client: calls the service once directly, then once asynchronously for every further count.
' Usage: mono CalcPiClient.exe [address] count [count ...]
Module Program
    Sub Main(ByVal args() As String)
        Dim service As New CalcPiService()
        Dim counts As New List(Of Integer)
        For Each arg As String In args
            Dim count As Integer
            ' An argument that parses as an integer becomes a count, and any other argument
            ' replaces the service address. If several arguments are not numbers, the last one
            ' wins: "a 5 b 7" gives counts 5 and 7 and the address "b".
            If Integer.TryParse(arg, count) Then counts.Add(count) Else service.Url = arg
        Next
        If counts.Count = 0 Then
            Console.WriteLine("Usage: CalcPiClient [address] count [count ...]")
            Return
        End If

        ' Only the first count goes through the blocking call. Calc turns a SOAP fault into text,
        ' so a fault here does not end the program.
        Console.WriteLine("CalcPi(" & counts(0) & "): " & Calc(Function() service.CalcPi(counts(0))))

        ' The array has one slot per count, so results(i) lines up with counts(i). Slot 0 stays
        ' unused because the first count was already printed.
        Dim results(counts.Count - 1) As String
        ' The countdown starts with one signal per asynchronous call. With a single count it
        ' starts at zero, so Wait returns at once.
        Using pending As New CountdownEvent(counts.Count - 1)
            For i As Integer = 1 To counts.Count - 1
                ' Passing i as the state lets each callback find its own slot, whatever order the
                ' calls finish in.
                service.BeginCalcPi(counts(i), Sub(asyncResult)
                                                   Dim index As Integer = CInt(asyncResult.AsyncState)
                                                   results(index) = Calc(Function() service.EndCalcPi(asyncResult))
                                                   pending.Signal()
                                               End Sub, i)
            Next
            ' This blocks until every callback has stored its result. The loop below then prints
            ' in argument order, not in completion order.
            pending.Wait()
        End Using
        For i As Integer = 1 To counts.Count - 1
            Console.WriteLine("BeginCalcPi(" & counts(i) & "): " & results(i))
        Next
    End Sub

    ' The service's answer, or the fault it sent.
    Private Function Calc(ByVal request As Func(Of String)) As String
        Try
            Return request()
        Catch ex As SoapException
            Return "fault: " & ex.Message
        End Try
    End Function
End Module
